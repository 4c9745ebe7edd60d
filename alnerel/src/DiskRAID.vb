''' <summary>
''' Builds the nested command lists for DiskRAID. InitializeDiskRAIDData fills a top-level list of
''' 36 entries in order, and each entry that opens further choices gets its sub-list from a separate
''' initializer such as InitializeDiskRAIDUnmaskData. The shared counter globalNextSyntaxPosition_
''' is the state that ties the levels together. Each list reserves one position by incrementing it.
''' The top level puts it back to its own value before every entry, so every sibling subtree is
''' numbered from the same base. Entries are appended one slot at a time with ReDim Preserve and
''' filled in place, and Count is set once at the end from the last index.
''' </summary>
Module DiskRAID
    ''' <summary>
    ''' Builds the top-level command list. Every entry shares one syntax position. Each entry's
    ''' sub-collection is built as soon as that entry is added, so the array order of these blocks
    ''' is the order of the list.
    ''' </summary>
    Public Function InitializeDiskRAIDData() As MyCommandItemCollection

        ' This relies on MyCommandItemCollection being a structure, where Nothing yields default
        ' field values. As a class, the member assignment on the next line would throw.
        Dim Itm As MyCommandItemCollection = Nothing
        ' The top list sets this True, while the unmask option list sets it False. The top list
        ' also leaves IsEndOfBranch at its default False, which the option list sets True.
        Itm.ExtractDataOfSelectedItemOnly = True

        ' -1 lies outside the item range of 0 to Count - 1, so no entry starts selected.
        Itm.CurrentlySelectedItemIndex = -1

        Dim K As Integer
        ' K holds the last filled index, so it starts one below zero and each block increments it
        ' before growing the array.
        K = -1

        Dim m As Integer

        ' Reserves one new syntax position for this level. If the counter enters at 0, every
        ' top-level entry gets position 1.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        ' Copying the counter into m right after the increment is what lets every entry below get
        ' the same position. Reading globalNextSyntaxPosition_ later would give whatever value the
        ' last sub-list initializer left there, not this level's position.
        m = globalNextSyntaxPosition_

        K = K + 1
        ' Each sub-collection initializer advances the global counter to reserve its own position,
        ' so the counter is put back to m before every entry. Because of this, every sibling's
        ' sub-collection starts from m + 1 rather than after the previous sibling's subtree;
        ' InitializeDiskRAIDUnmaskData, for example, moves it from m to m + 1. Dropping a reset,
        ' or moving it after the initializer call, shifts the positions of all later subtrees.
        globalNextSyntaxPosition_ = m
        ' ReDim Preserve grows the array to K + 1 slots while keeping the entries already filled;
        ' the new slot is then filled in place.
        ReDim Preserve Itm.Item(K)

        ' Entries here are written field by field into the slot that ReDim Preserve has just
        ' created. They are not built through InitializeMyCommandItem, as the unmask options are,
        ' so any field a block does not set keeps its default value. For example,
        ' ExecuteOnDBLClick stays False and SubCommandsCollection stays empty.
        Itm.Item(K).DisplayName = ">Launch>"
        Itm.Item(K).FullName = "Run diskRaid"

        ' Every top-level entry gets the same SyntaxPosition m. The unmask option list instead
        ' gives its options m + 1, m + 2 and so on. Assigning anything other than m here would
        ' give this entry a position different from its siblings.
        Itm.Item(K).SyntaxPosition = m
        Itm.Item(K).Switch = "Diskraid"
        ' Index must equal the array slot. Taking it from K keeps the two in step when entries are
        ' inserted or moved.
        Itm.Item(K).Index = K
        ' ExecuteOnDBLClick is only ever set True in this function, never False. An entry that
        ' should not run on double-click simply leaves the field at its default.
        Itm.Item(K).ExecuteOnDBLClick = True

        ' Only the launch entry is marked as the command root.
        Itm.Item(K).IsCommandRoot = True
        ' Launch, automagic and import target are the only entries that both run on double-click
        ' and open a sub-collection.
        Itm.Item(K).SubCommandsCollection = InitializeDiskRAIDLAUNCHData()

        ' Adding an entry means copying a whole block in this order: increment K, reset the
        ' counter to m, ReDim Preserve, then set the fields. Skipping the increment would
        ' overwrite the previous entry, because ReDim Preserve to the same size keeps the old
        ' values in that slot.
        K = K + 1
        globalNextSyntaxPosition_ = m
        ' ReDim Preserve allocates a larger array and copies the existing elements each time, so
        ' the 36 entries cost 36 reallocations per call of this function.
        ReDim Preserve Itm.Item(K)

        Itm.Item(K).DisplayName = "add"
        Itm.Item(K).FullName = "Add plexes or target portal groups"

        Itm.Item(K).SyntaxPosition = m
        Itm.Item(K).Switch = "Add"
        Itm.Item(K).Index = K

        ' Worked trace: if the counter enters the function at 0, m is 1. Launch's sub-list moves
        ' the counter to at least 2. The reset just before this block brings it back to 1, so
        ' Add's sub-list again reserves 2 as its base.
        Itm.Item(K).SubCommandsCollection = InitializeDiskRAIDAddData()

        K = K + 1
        globalNextSyntaxPosition_ = m
        ReDim Preserve Itm.Item(K)

        Itm.Item(K).DisplayName = "associate"
        Itm.Item(K).FullName = "associate controllers, ports and targets with the currently selected Logical Unit Number (LUN)"

        Itm.Item(K).SyntaxPosition = m
        Itm.Item(K).Switch = "Associate"
        Itm.Item(K).Index = K

        Itm.Item(K).SubCommandsCollection = InitializeDiskRAIDAssociateData()

        K = K + 1
        globalNextSyntaxPosition_ = m
        ReDim Preserve Itm.Item(K)

        Itm.Item(K).DisplayName = "automagic"
        Itm.Item(K).FullName = "Set or clear flags that give hints to providers on how to configure a Logical Unit Number (LUN) or display list of flags"

        Itm.Item(K).SyntaxPosition = m
        Itm.Item(K).Switch = "Automagic"
        Itm.Item(K).Index = K
        Itm.Item(K).ExecuteOnDBLClick = True

        ' Automagic sets both a double-click action and a sub-collection. The sub-collection call
        ' still has to come after the counter reset at the top of the block, like every other
        ' initializer call.
        Itm.Item(K).SubCommandsCollection = InitializeDiskRAIDAutomagicData()

        K = K + 1
        globalNextSyntaxPosition_ = m
        ReDim Preserve Itm.Item(K)

        Itm.Item(K).DisplayName = "break"
        Itm.Item(K).FullName = "Remove the plex from the currently selected Logical Unit Number (LUN)"

        Itm.Item(K).SyntaxPosition = m
        Itm.Item(K).Switch = "Break"
        Itm.Item(K).Index = K
        Itm.Item(K).SubCommandsCollection = InitializeDiskRAIDBreakData()

        K = K + 1
        globalNextSyntaxPosition_ = m
        ReDim Preserve Itm.Item(K)

        Itm.Item(K).DisplayName = "CHAP"
        Itm.Item(K).FullName = "Set Challenge Handshake Authentication Protocol (CHAP) shared secret so that iSCSI initiators and iSCSI targets can communicate with one another"

        Itm.Item(K).SyntaxPosition = m
        Itm.Item(K).Switch = "Chap"
        Itm.Item(K).Index = K

        Itm.Item(K).SubCommandsCollection = InitializeDiskRAIDChapData()


        K = K + 1
        globalNextSyntaxPosition_ = m
        ReDim Preserve Itm.Item(K)

        Itm.Item(K).DisplayName = "create"

        Itm.Item(K).FullName = "Create a new LUN or iSCSI target on the currently selected subsystem, or create a target portal group on the currently selected target"

        Itm.Item(K).SyntaxPosition = m
        Itm.Item(K).Switch = "Create"
        Itm.Item(K).Index = K

        Itm.Item(K).SubCommandsCollection = InitializeDiskRAIDCreateData()

        K = K + 1
        globalNextSyntaxPosition_ = m
        ReDim Preserve Itm.Item(K)

        Itm.Item(K).DisplayName = "delete"
        Itm.Item(K).FullName = "Delete the currently selected Logical Unit Number (LUN), iSCSI target (as long as there are not any LUNs associated with the iSCSI target) or iSCSI target portal group"

        Itm.Item(K).SyntaxPosition = m
        Itm.Item(K).Switch = "Delete"
        Itm.Item(K).Index = K

        Itm.Item(K).SubCommandsCollection = InitializeDiskRAIDDeleteData()

        K = K + 1
        globalNextSyntaxPosition_ = m
        ReDim Preserve Itm.Item(K)

        Itm.Item(K).DisplayName = "detail"
        Itm.Item(K).FullName = "Display detailed information about the currently selected object of the specified type"

        Itm.Item(K).SyntaxPosition = m
        Itm.Item(K).Switch = "Detail"
        Itm.Item(K).Index = K

        Itm.Item(K).SubCommandsCollection = InitializeDiskRAIDDetailData()

        K = K + 1
        globalNextSyntaxPosition_ = m
        ReDim Preserve Itm.Item(K)

        Itm.Item(K).DisplayName = "dissociate"
        Itm.Item(K).FullName = "Set list of controller ports as inactive for the currently selected LUN , or dissociate list of iSCSI targets for the currently selected LUN"

        Itm.Item(K).SyntaxPosition = m
        Itm.Item(K).Switch = "Dissociate"
        Itm.Item(K).Index = K

        Itm.Item(K).SubCommandsCollection = InitializeDiskRAIDDissociateData()

        K = K + 1
        globalNextSyntaxPosition_ = m
        ReDim Preserve Itm.Item(K)

        ' Exit, flush cache, initiator, invalidate cache, refresh, standby and Help have no
        ' sub-collection; each of them runs on double-click instead.
        Itm.Item(K).DisplayName = "<Exit<"
        Itm.Item(K).FullName = "Exit DiskRAID"

        Itm.Item(K).SyntaxPosition = m
        Itm.Item(K).Switch = "Exit"
        Itm.Item(K).Index = K
        Itm.Item(K).ExecuteOnDBLClick = True

        K = K + 1
        globalNextSyntaxPosition_ = m
        ReDim Preserve Itm.Item(K)

        Itm.Item(K).DisplayName = "extend LUN"
        Itm.Item(K).FullName = "Extend the currently selected Logical Unit Number (LUN) by adding sectors to the end of the LUN"

        Itm.Item(K).SyntaxPosition = m
        ' Some switches hold more than one word, such as "Extend lun" or "Lbpolicy set lun". The
        ' whole string is stored as one Switch value, so the object keyword travels with the
        ' command word rather than coming from the sub-list.
        Itm.Item(K).Switch = "Extend lun"
        Itm.Item(K).Index = K

        Itm.Item(K).SubCommandsCollection = InitializeDiskRAIDExtendData()

        K = K + 1
        globalNextSyntaxPosition_ = m
        ReDim Preserve Itm.Item(K)

        Itm.Item(K).DisplayName = "flush cache"
        Itm.Item(K).FullName = "Clear the cache on the currently selected controller"

        Itm.Item(K).SyntaxPosition = m
        ' Flush cache has no sub-collection, so the counter reset above it has no effect on
        ' numbering here. It is still needed to keep the block pattern uniform for the sibling
        ' blocks that follow.
        Itm.Item(K).Switch = "Flushcache controller"
        Itm.Item(K).Index = K
        Itm.Item(K).ExecuteOnDBLClick = True

        K = K + 1
        globalNextSyntaxPosition_ = m
        ReDim Preserve Itm.Item(K)

        Itm.Item(K).DisplayName = "import target"
        Itm.Item(K).FullName = "Retrieve or set the current Volume Shadow Copy Service (VSS) import target that is set for the currently selected subsystem"

        Itm.Item(K).SyntaxPosition = m
        Itm.Item(K).Switch = "Importtarget subsystem"
        Itm.Item(K).Index = K
        ' Import target is one of the entries with a double-click action and a sub-collection, so
        ' it relies on the counter being back at m before InitializeDiskRAIDImportTargetData runs.
        Itm.Item(K).ExecuteOnDBLClick = True

        Itm.Item(K).SubCommandsCollection = InitializeDiskRAIDImportTargetData()

        K = K + 1
        globalNextSyntaxPosition_ = m
        ReDim Preserve Itm.Item(K)

        Itm.Item(K).DisplayName = "initiator"
        Itm.Item(K).FullName = "Retrieve information about the local Internet Small Computer System Interface (iSCSI) initiator"

        Itm.Item(K).SyntaxPosition = m
        Itm.Item(K).Switch = "Initiator"
        Itm.Item(K).Index = K
        Itm.Item(K).ExecuteOnDBLClick = True

        K = K + 1
        globalNextSyntaxPosition_ = m
        ReDim Preserve Itm.Item(K)

        Itm.Item(K).DisplayName = "invalidate cache"

        Itm.Item(K).FullName = "Invalidate the cache on the currently selected controller"

        Itm.Item(K).SyntaxPosition = m
        Itm.Item(K).Switch = "Invalidatecache controller"
        Itm.Item(K).Index = K
        Itm.Item(K).ExecuteOnDBLClick = True

        K = K + 1
        globalNextSyntaxPosition_ = m
        ReDim Preserve Itm.Item(K)

        Itm.Item(K).DisplayName = "LB policy"
        Itm.Item(K).FullName = "Set the load balance policy on the currently selected LUN"

        Itm.Item(K).SyntaxPosition = m
        ' Reordering blocks changes each moved entry's Index, because Index comes from K. Sub-list
        ' positions do not change, because each block restores the counter to m first.
        Itm.Item(K).Switch = "Lbpolicy set lun"
        Itm.Item(K).Index = K

        Itm.Item(K).SubCommandsCollection = InitializeDiskRAIDLBPolicyData()

        K = K + 1
        globalNextSyntaxPosition_ = m
        ReDim Preserve Itm.Item(K)

        Itm.Item(K).DisplayName = "list"
        Itm.Item(K).FullName = "Display a list of objects of the specified type"
        Itm.Item(K).SyntaxPosition = m
        Itm.Item(K).Switch = "List"
        Itm.Item(K).Index = K

        Itm.Item(K).SubCommandsCollection = InitializeDiskRAIDListData()

        K = K + 1
        globalNextSyntaxPosition_ = m
        ReDim Preserve Itm.Item(K)

        Itm.Item(K).DisplayName = "login"
        Itm.Item(K).FullName = "Log the specified iSCSI initiator adapter into the currently selected iSCSI target"

        Itm.Item(K).SyntaxPosition = m
        Itm.Item(K).Switch = "Login target"
        Itm.Item(K).Index = K

        Itm.Item(K).SubCommandsCollection = InitializeDiskRAIDLoginData()

        K = K + 1
        globalNextSyntaxPosition_ = m
        ReDim Preserve Itm.Item(K)

        Itm.Item(K).DisplayName = "logout"
        Itm.Item(K).FullName = "Log the specified iSCSI initiator adapter out of the currently selected iSCSI target"

        Itm.Item(K).SyntaxPosition = m
        Itm.Item(K).Switch = "Logout target"
        Itm.Item(K).Index = K

        Itm.Item(K).SubCommandsCollection = InitializeDiskRAIDLogoutData()

        K = K + 1
        globalNextSyntaxPosition_ = m
        ReDim Preserve Itm.Item(K)

        Itm.Item(K).DisplayName = "maintenance"
        Itm.Item(K).FullName = "Perform maintenance operations on the currently selected object of the specified type"

        Itm.Item(K).SyntaxPosition = m
        Itm.Item(K).Switch = "Maintenance"
        Itm.Item(K).Index = K

        Itm.Item(K).SubCommandsCollection = InitializeDiskRAIDMaintenanceData()

        K = K + 1
        globalNextSyntaxPosition_ = m
        ReDim Preserve Itm.Item(K)

        Itm.Item(K).DisplayName = "name"
        Itm.Item(K).FullName = "Set the friendly name of the currently selected subsystem, LUN, or iSCSI target to the specified name"

        Itm.Item(K).SyntaxPosition = m
        Itm.Item(K).Switch = "Name"
        Itm.Item(K).Index = K

        Itm.Item(K).SubCommandsCollection = InitializeDiskRAIDNameData()

        K = K + 1
        globalNextSyntaxPosition_ = m
        ReDim Preserve Itm.Item(K)

        Itm.Item(K).DisplayName = "offline"
        Itm.Item(K).FullName = "Set the state of the currently selected object of the specified type to offline"

        Itm.Item(K).SyntaxPosition = m
        Itm.Item(K).Switch = "Offline"
        Itm.Item(K).Index = K

        Itm.Item(K).SubCommandsCollection = InitializeDiskRAIDOfflineData()

        K = K + 1
        globalNextSyntaxPosition_ = m
        ReDim Preserve Itm.Item(K)

        Itm.Item(K).DisplayName = "online"
        Itm.Item(K).FullName = "Set the state of the selected object of the specified type to online"

        Itm.Item(K).SyntaxPosition = m
        Itm.Item(K).Switch = "Online"
        Itm.Item(K).Index = K

        Itm.Item(K).SubCommandsCollection = InitializeDiskRAIDOnlineData()

        K = K + 1
        globalNextSyntaxPosition_ = m
        ReDim Preserve Itm.Item(K)

        Itm.Item(K).DisplayName = "recover"
        Itm.Item(K).FullName = "Perform operations necessary, such as resynchronization or hot sparing, to repair the currently selected fault-tolerant LUN"

        Itm.Item(K).SyntaxPosition = m
        Itm.Item(K).Switch = "Recover"
        Itm.Item(K).Index = K

        Itm.Item(K).SubCommandsCollection = InitializeDiskRAIDRecoverData()

        K = K + 1
        globalNextSyntaxPosition_ = m
        ReDim Preserve Itm.Item(K)

        Itm.Item(K).DisplayName = "re enumerate"
        Itm.Item(K).FullName = "Reenumerate objects of the specified type"

        Itm.Item(K).SyntaxPosition = m
        Itm.Item(K).Switch = "Reenumerate"
        Itm.Item(K).Index = K

        Itm.Item(K).SubCommandsCollection = InitializeDiskRAIDReenumerateData()

        K = K + 1
        globalNextSyntaxPosition_ = m
        ReDim Preserve Itm.Item(K)

        Itm.Item(K).DisplayName = "refresh"
        Itm.Item(K).FullName = "Refresh internal data for the currently selected provider"

        Itm.Item(K).SyntaxPosition = m
        Itm.Item(K).Switch = "Refresh provider"
        Itm.Item(K).Index = K
        Itm.Item(K).ExecuteOnDBLClick = True

        K = K + 1
        globalNextSyntaxPosition_ = m
        ReDim Preserve Itm.Item(K)

        Itm.Item(K).DisplayName = "remove"
        Itm.Item(K).FullName = "Remove the specified iSCSI target portal from the currently selected target portal group"

        Itm.Item(K).SyntaxPosition = m
        Itm.Item(K).Switch = "Remove tpgroup"
        Itm.Item(K).Index = K

        Itm.Item(K).SubCommandsCollection = InitializeDiskRAIDRemoveData()

        K = K + 1
        globalNextSyntaxPosition_ = m
        ReDim Preserve Itm.Item(K)

        Itm.Item(K).DisplayName = "replace"

        Itm.Item(K).FullName = "Replace the specified drive with the currently selected drive"

        Itm.Item(K).SyntaxPosition = m
        Itm.Item(K).Switch = "Replace"
        Itm.Item(K).Index = K

        Itm.Item(K).SubCommandsCollection = InitializeDiskRAIDReplaceData()

        K = K + 1
        globalNextSyntaxPosition_ = m
        ReDim Preserve Itm.Item(K)

        Itm.Item(K).DisplayName = "reset"

        Itm.Item(K).FullName = "Reset the currently selected controller or port"

        Itm.Item(K).SyntaxPosition = m
        Itm.Item(K).Switch = "Reset"
        Itm.Item(K).Index = K

        Itm.Item(K).SubCommandsCollection = InitializeDiskRAIDResetData()

        K = K + 1
        globalNextSyntaxPosition_ = m
        ReDim Preserve Itm.Item(K)

        Itm.Item(K).DisplayName = "select"
        Itm.Item(K).FullName = "Display or change the currently selected object"
        Itm.Item(K).SyntaxPosition = m
        Itm.Item(K).Switch = "Select"
        Itm.Item(K).Index = K

        Itm.Item(K).SubCommandsCollection = InitializeDiskRAIDSelectData()

        K = K + 1
        globalNextSyntaxPosition_ = m
        ReDim Preserve Itm.Item(K)

        Itm.Item(K).DisplayName = "set flag"
        Itm.Item(K).FullName = "Set the currently selected drive as a hot spare"

        Itm.Item(K).SyntaxPosition = m
        Itm.Item(K).Switch = "Setflag drive"
        Itm.Item(K).Index = K

        Itm.Item(K).SubCommandsCollection = InitializeDiskRAIDSetFlagData()

        K = K + 1
        globalNextSyntaxPosition_ = m
        ReDim Preserve Itm.Item(K)

        Itm.Item(K).DisplayName = "shrink"
        Itm.Item(K).FullName = "Reduce the size of the selected LUN"

        Itm.Item(K).SyntaxPosition = m
        Itm.Item(K).Switch = "Shrink lun"
        Itm.Item(K).Index = K

        Itm.Item(K).SubCommandsCollection = InitializeDiskRAIDShrinkData()

        K = K + 1
        globalNextSyntaxPosition_ = m
        ReDim Preserve Itm.Item(K)

        Itm.Item(K).DisplayName = "standby"
        Itm.Item(K).FullName = "Change the status of the paths to the currently selected host bus adapter (HBA) port to STANDBY"

        Itm.Item(K).SyntaxPosition = m
        Itm.Item(K).Switch = "Standby hbaport"
        Itm.Item(K).Index = K
        ' Visual Basic names are case-insensitive, so ExecuteOnDBLCLick sets the same property as
        ' ExecuteOnDBLClick in the other entries.
        Itm.Item(K).ExecuteOnDBLCLick = True

        K = K + 1
        globalNextSyntaxPosition_ = m
        ReDim Preserve Itm.Item(K)

        Itm.Item(K).DisplayName = "un-mask LUN"
        Itm.Item(K).FullName = "Make the currently selected LUNs accessible from the specified hosts"


        Itm.Item(K).SyntaxPosition = m
        Itm.Item(K).Switch = "Unmask lun"
        Itm.Item(K).Index = K

        ' With m at 1, InitializeDiskRAIDUnmaskData raises the counter to 2 and numbers its six
        ' options 3 to 8 from a local copy. It therefore leaves the counter at 2, which the Help
        ' block then resets.
        Itm.Item(K).SubCommandsCollection = InitializeDiskRAIDUnmaskData()

        K = K + 1
        globalNextSyntaxPosition_ = m
        ReDim Preserve Itm.Item(K)

        ' Help sets no FullName, so that field keeps the default value the new slot received from
        ' ReDim Preserve.
        Itm.Item(K).DisplayName = "Help"

        Itm.Item(K).SyntaxPosition = m
        ' Help is the last block, so it gets Index 35, and K stays 35 when Count is computed
        ' below.
        Itm.Item(K).Switch = "/?"
        Itm.Item(K).Index = K
        Itm.Item(K).ExecuteOnDBLClick = True

        ' K is the last filled index, so Count is K + 1; with the 36 entries above, indexed 0 to
        ' 35, Count is 36.
        Itm.Count = K + 1

        ' Assigning to the function name sets the return value without leaving the function. The
        ' list handed back carries the Item array, Count and the flags set at the top.
        InitializeDiskRAIDData = Itm

    End Function

End Module
