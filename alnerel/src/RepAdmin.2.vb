''' <summary>
''' Builds the top-level list of RepAdmin command entries as one MyCommandItemCollection. Each entry
''' has a display name and usually a description and a switch such as "/prp" or "/kcc"; most entries
''' also get a sub-collection built by another module's initializer. Each block takes a fresh item
''' from InitializeMyCommandItem, numbers it, fills its text fields, in most cases builds its
''' sub-collection, records the shared syntax position, grows the array by one slot and stores the
''' item. The shared counter globalNextSyntaxPosition_ is raised once before the first block and
''' lowered once after the last, so the nested initializers run at the raised value. Count is
''' written only after the last entry is stored.
''' </summary>
Module RepAdmin

    ''' <summary>
    ''' Builds the top-level command list in the fixed order of the blocks below, one block per
    ''' command. Each item's Index equals its slot in MyCI.Item, so moving, inserting or deleting a
    ''' block renumbers every item after it.
    ''' </summary>
    Function InitializeRepAdminData() As MyCommandItemCollection
        ' Holds the entry being filled. Each block first reassigns it from
        ' InitializeMyCommandItem, so a field that block leaves unset (Switch, Description,
        ' ExecuteOnDBLClick, SubCommandsCollection) gets the initializer's value rather than the
        ' one left by the previous entry.
        Dim CurrentMyCommandItem As MyCommandItem
        ' A new collection is made on each call, so separate calls do not share one list.
        Dim MyCI As New MyCommandItemCollection
        ' Set to True here, while the two netsh collections in the other modules set it to False.
        ' IsEndOfBranch, which those two set to True, is not set on this list, whose entries
        ' mostly lead on to sub-collections.
        MyCI.ExtractDataOfSelectedItemOnly = True
        ' -1 is below the first Index (0), so it matches no item in the list.
        MyCI.CurrentlySelectedItemIndex = -1

        CurrentMyCommandItem = New MyCommandItem

        ' Starts at -1 because every block increments before use, so the first item gets Index 0.
        Dim ItemIndex As Integer = -1

        ' Raises the shared syntax position by one for the whole function. Every item below
        ' records the raised value, and every nested sub-collection initializer runs while it is
        ' raised. The matching decrement sits just before the Return, so any early exit added
        ' between the two would leave the counter one higher.
        globalNextSyntaxPosition_ += 1

        '------
        CurrentMyCommandItem = InitializeMyCommandItem()

        ' Increment and assignment share a line so Index always equals the slot the item is stored
        ' in below.
        ItemIndex += 1 : CurrentMyCommandItem.Index = ItemIndex
        ' PRP is entry 0. DisplayName holds the short label and Description the longer text.
        ' Switch holds the token with its leading slash, so later code gets "/prp" as written
        ' here.
        CurrentMyCommandItem.DisplayName = "PRP"
        CurrentMyCommandItem.Description = "View or modify the password replication policy for RODCs."
        CurrentMyCommandItem.Switch = "/prp"

        '-----

        CurrentMyCommandItem.SubCommandsCollection = Initialize_RepAdmin_PRP_Data.InitializeRepAdminPRPData

        ' The sub-collection is already built at this point, while the syntax position is raised.
        ' SyntaxPosition records that same raised value.
        CurrentMyCommandItem.SyntaxPosition = globalNextSyntaxPosition_
        ' Grows the array by exactly one slot and keeps the items already stored. Upper bound
        ' ItemIndex means length ItemIndex + 1, so the array has length 1 after the first block.
        ReDim Preserve MyCI.Item(ItemIndex)
        ' Storing must come after the ReDim Preserve above. For the first block, slot 0 exists
        ' only once ReDim has given the array length 1, so swapping the two lines would write to a
        ' slot that does not exist yet.
        MyCI.Item(ItemIndex) = CurrentMyCommandItem
        '------
        CurrentMyCommandItem = InitializeMyCommandItem()

        ' In the second block ItemIndex goes from 0 to 1, so Write SPN gets Index 1 and is stored
        ' in MyCI.Item(1). Index and slot stay equal only because each block increments exactly
        ' once.
        ItemIndex += 1 : CurrentMyCommandItem.Index = ItemIndex
        CurrentMyCommandItem.DisplayName = "Write SPN"
        CurrentMyCommandItem.Description = "Add, delete or modify an SPN."
        CurrentMyCommandItem.Switch = "/writespn"

        '-----

        CurrentMyCommandItem.SubCommandsCollection = Initialize_RepAdmin_Write_SPN_Data.InitializeRepAdminWriteSPNData

        ' Recorded after the sub-collection call, so this is the value the counter holds once that
        ' initializer returns. If the nested initializers leave the counter as they found it, as
        ' this function does with its own raise and lower, every entry here records the value
        ' raised at the top and the entries differ only by Index.
        CurrentMyCommandItem.SyntaxPosition = globalNextSyntaxPosition_
        ' Growing by one slot per block keeps the array length at ItemIndex + 1 after every block:
        ' 2 after this one, 3 after Update repsto, and so on.
        ReDim Preserve MyCI.Item(ItemIndex)
        MyCI.Item(ItemIndex) = CurrentMyCommandItem
        '------
        CurrentMyCommandItem = InitializeMyCommandItem()

        ' Update repsto gets Index 2. Like the two entries before it, it leaves ExecuteOnDBLClick
        ' unset and relies on its sub-collection for further input.
        ItemIndex += 1 : CurrentMyCommandItem.Index = ItemIndex
        CurrentMyCommandItem.DisplayName = "Update repsto"
        CurrentMyCommandItem.Description = "Update the Reps-To attribute on a domain controller for a specified naming context."
        CurrentMyCommandItem.Switch = "/updrepsto"

        '-----

        CurrentMyCommandItem.SubCommandsCollection = Initialize_RepAdmin_Update_Repsto_Data.InitializeRepAdminUpdateRepstoData

        CurrentMyCommandItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve MyCI.Item(ItemIndex)
        MyCI.Item(ItemIndex) = CurrentMyCommandItem
        '------
        CurrentMyCommandItem = InitializeMyCommandItem()

        ' Un-host gets Index 3, and its sub-collection comes from Initialize_RepAdmin_Unhost_Data.
        ItemIndex += 1 : CurrentMyCommandItem.Index = ItemIndex
        CurrentMyCommandItem.DisplayName = "Un-host"
        CurrentMyCommandItem.Description = "Remove a specific read-only partition from a GC"
        CurrentMyCommandItem.Switch = "/unhost"

        '-----

        CurrentMyCommandItem.SubCommandsCollection = Initialize_RepAdmin_Unhost_Data.InitializeRepAdminUnhostData

        CurrentMyCommandItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve MyCI.Item(ItemIndex)
        MyCI.Item(ItemIndex) = CurrentMyCommandItem
        '------
        CurrentMyCommandItem = InitializeMyCommandItem()

        ' Add gets Index 4. It is the first entry with no Switch of its own, so the text it
        ' contributes comes from the Add sub-collection rather than from this entry.
        ItemIndex += 1 : CurrentMyCommandItem.Index = ItemIndex
        CurrentMyCommandItem.DisplayName = "Add"
        ' Description is empty and no Switch is assigned, so Switch keeps whatever
        ' InitializeMyCommandItem gives it.
        CurrentMyCommandItem.Description = ""

        '-----

        CurrentMyCommandItem.SubCommandsCollection = Initialize_RepAdmin_Add_Data.InitializeRepAdminAddData

        ' Example: if globalNextSyntaxPosition_ is 5 when the function is called, it is 6 from the
        ' top and Add records 6, the same as PRP, provided the nested initializers leave it at 6.
        ' After the last block it goes back to 5.
        CurrentMyCommandItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve MyCI.Item(ItemIndex)
        MyCI.Item(ItemIndex) = CurrentMyCommandItem
        '------
        CurrentMyCommandItem = InitializeMyCommandItem()

        ' DNS lookup gets Index 5. Unlike Add before it and Delete after it, it sets both a
        ' Description and a Switch.
        ItemIndex += 1 : CurrentMyCommandItem.Index = ItemIndex
        CurrentMyCommandItem.DisplayName = "DNS lookup"
        CurrentMyCommandItem.Description = "lookup an IP address"
        CurrentMyCommandItem.Switch = "/dnslookup"

        '-----

        CurrentMyCommandItem.SubCommandsCollection = Initialize_RepAdmin_DNS_Lookup_Data.InitializeRepAdminDNSLookupData

        CurrentMyCommandItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve MyCI.Item(ItemIndex)
        MyCI.Item(ItemIndex) = CurrentMyCommandItem

        '------
        CurrentMyCommandItem = InitializeMyCommandItem()

        ' Delete gets Index 6. It is the last of the seven opening entries, and none of those
        ' seven sets ExecuteOnDBLClick.
        ItemIndex += 1 : CurrentMyCommandItem.Index = ItemIndex
        CurrentMyCommandItem.DisplayName = "Delete"
        ' Same as Add: empty Description, and Switch is left as InitializeMyCommandItem gives it.
        CurrentMyCommandItem.Description = ""

        '-----

        CurrentMyCommandItem.SubCommandsCollection = Initialize_RepAdmin_Delete_Data.InitializeRepAdminDeleteData

        CurrentMyCommandItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve MyCI.Item(ItemIndex)
        MyCI.Item(ItemIndex) = CurrentMyCommandItem
        '------
        CurrentMyCommandItem = InitializeMyCommandItem()

        ItemIndex += 1 : CurrentMyCommandItem.Index = ItemIndex
        ' Bind gets Index 7 and is the first entry to set ExecuteOnDBLClick. It still receives a
        ' sub-collection, from RepAdmin_Bind, so the flag is set alongside the nested list and
        ' does not replace it.
        CurrentMyCommandItem.DisplayName = "Bind"
        CurrentMyCommandItem.Description = "Connect to, and display the replication features for a directory partition on a domain controller"
        CurrentMyCommandItem.Switch = "/bind"
        ' ExecuteOnDBLClick is set only on some items. Items that do not set it keep the value
        ' from InitializeMyCommandItem.
        CurrentMyCommandItem.ExecuteOnDBLClick = True

        '-----

        CurrentMyCommandItem.SubCommandsCollection = RepAdmin_Bind.InitializeRepAdminBindData

        CurrentMyCommandItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve MyCI.Item(ItemIndex)
        MyCI.Item(ItemIndex) = CurrentMyCommandItem
        '------
        CurrentMyCommandItem = InitializeMyCommandItem()

        ' Bridge heads gets Index 8. Like Bind, it sets ExecuteOnDBLClick and also builds a
        ' sub-collection, here from RepAdmin_BridgeHeads.
        ItemIndex += 1 : CurrentMyCommandItem.Index = ItemIndex
        CurrentMyCommandItem.DisplayName = "Bridge heads"
        CurrentMyCommandItem.Description = "List the bridgehead servers for a site"
        CurrentMyCommandItem.Switch = "/bridgeheads"
        CurrentMyCommandItem.ExecuteOnDBLClick = True

        '-----

        CurrentMyCommandItem.SubCommandsCollection = RepAdmin_BridgeHeads.InitializeRepAdminBridgeHeadsData

        CurrentMyCommandItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve MyCI.Item(ItemIndex)
        MyCI.Item(ItemIndex) = CurrentMyCommandItem
        '------
        CurrentMyCommandItem = InitializeMyCommandItem()

        ' Chk properties gets Index 9. It leaves ExecuteOnDBLClick unset, although the entries on
        ' both sides of it set the flag.
        ItemIndex += 1 : CurrentMyCommandItem.Index = ItemIndex
        CurrentMyCommandItem.DisplayName = "Chk properties"
        CurrentMyCommandItem.Description = "Compare properties of domain controllers to determine if they are up-to-date with each other"
        CurrentMyCommandItem.Switch = "/checkprop"

        '-----

        CurrentMyCommandItem.SubCommandsCollection = RepAdmin_CheckProp.InitializeRepAdminCheckPropData

        CurrentMyCommandItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve MyCI.Item(ItemIndex)
        MyCI.Item(ItemIndex) = CurrentMyCommandItem

        '------
        CurrentMyCommandItem = InitializeMyCommandItem()

        ' CSV help gets Index 10. Deleting this block would move DSA GUID from 11 to 10 and every
        ' later entry down by one, because indexes come only from the running ItemIndex.
        ItemIndex += 1 : CurrentMyCommandItem.Index = ItemIndex
        CurrentMyCommandItem.DisplayName = "CSV help"
        CurrentMyCommandItem.Description = "Comma Seperated Values mode help"
        CurrentMyCommandItem.Switch = "/csvhelp"
        CurrentMyCommandItem.ExecuteOnDBLClick = True
        ' This is the only item here marked IsLeaf, and it gets no sub-collection.
        CurrentMyCommandItem.IsLeaf = True

        '-----

        CurrentMyCommandItem.SyntaxPosition = globalNextSyntaxPosition_
        ' The entry is stored like the others even though no nested initializer ran for it. The
        ' array reaches length 11 here.
        ReDim Preserve MyCI.Item(ItemIndex)
        MyCI.Item(ItemIndex) = CurrentMyCommandItem

        '------
        CurrentMyCommandItem = InitializeMyCommandItem()

        ' DSA GUID gets Index 11. It sets ExecuteOnDBLClick and builds a sub-collection from
        ' RepAdmin_DSAGUID.
        ItemIndex += 1 : CurrentMyCommandItem.Index = ItemIndex
        CurrentMyCommandItem.DisplayName = "DSA GUID"
        CurrentMyCommandItem.Description = "Return a server name when given a GUID"
        CurrentMyCommandItem.Switch = "/dsaguid"
        CurrentMyCommandItem.ExecuteOnDBLClick = True

        '-----

        CurrentMyCommandItem.SubCommandsCollection = RepAdmin_DSAGUID.InitializeRepAdminDSAGUIDData

        CurrentMyCommandItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve MyCI.Item(ItemIndex)
        MyCI.Item(ItemIndex) = CurrentMyCommandItem
        '------
        CurrentMyCommandItem = InitializeMyCommandItem()

        ' Fail cache gets Index 12. Its Description literal is stored exactly as written,
        ' including the space before the closing quote.
        ItemIndex += 1 : CurrentMyCommandItem.Index = ItemIndex
        CurrentMyCommandItem.DisplayName = "Fail cache"
        CurrentMyCommandItem.Description = "Display a list of failed replication events detected by the Knowledge Consistency Checker "
        CurrentMyCommandItem.Switch = "/failcache"
        CurrentMyCommandItem.ExecuteOnDBLClick = True

        '-----

        CurrentMyCommandItem.SubCommandsCollection = RepAdmin_FailCache.InitializeRepAdminFailCacheData

        CurrentMyCommandItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve MyCI.Item(ItemIndex)
        MyCI.Item(ItemIndex) = CurrentMyCommandItem
        '------
        CurrentMyCommandItem = InitializeMyCommandItem()

        ' Help gets Index 13. It begins a run of three adjacent entries, Help, Expert help and Old
        ' help, that each set ExecuteOnDBLClick and build no sub-collection.
        ItemIndex += 1 : CurrentMyCommandItem.Index = ItemIndex
        ' Help sets no Description and gets no sub-collection. Unlike CSV help it does not set
        ' IsLeaf.
        CurrentMyCommandItem.DisplayName = "Help"
        ' The netsh Set Tracing help item also uses "/?", while the Set PortStatus help item uses
        ' "?" with no slash.
        CurrentMyCommandItem.Switch = "/?"
        CurrentMyCommandItem.ExecuteOnDBLClick = True

        CurrentMyCommandItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve MyCI.Item(ItemIndex)
        MyCI.Item(ItemIndex) = CurrentMyCommandItem


        '------
        CurrentMyCommandItem = InitializeMyCommandItem()

        ' Expert help gets Index 14, the second entry of that help run.
        ItemIndex += 1 : CurrentMyCommandItem.Index = ItemIndex
        ' No sub-collection is assigned, so SubCommandsCollection keeps the value from
        ' InitializeMyCommandItem.
        CurrentMyCommandItem.DisplayName = "Expert help"
        CurrentMyCommandItem.Description = "Display a list of commands for use by advanced users only"
        CurrentMyCommandItem.Switch = "/experthelp"
        CurrentMyCommandItem.ExecuteOnDBLClick = True

        CurrentMyCommandItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve MyCI.Item(ItemIndex)
        MyCI.Item(ItemIndex) = CurrentMyCommandItem

        '------
        CurrentMyCommandItem = InitializeMyCommandItem()

        ' Old help gets Index 15 and ends the help run. The next entry, ISTG, goes back to
        ' building a sub-collection.
        ItemIndex += 1 : CurrentMyCommandItem.Index = ItemIndex
        ' Like Expert help, this item has no sub-collection.
        CurrentMyCommandItem.DisplayName = "Old help"
        CurrentMyCommandItem.Description = "Display a list of deprecated commands that still work but are no longer supported by Microsoft."
        CurrentMyCommandItem.Switch = "/oldhelp"
        CurrentMyCommandItem.ExecuteOnDBLClick = True

        CurrentMyCommandItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve MyCI.Item(ItemIndex)
        MyCI.Item(ItemIndex) = CurrentMyCommandItem

        '------
        CurrentMyCommandItem = InitializeMyCommandItem()

        ' ISTG gets Index 16. It starts a run of three entries, ISTG, KCC and Latency, that each
        ' set ExecuteOnDBLClick and build a sub-collection.
        ItemIndex += 1 : CurrentMyCommandItem.Index = ItemIndex
        CurrentMyCommandItem.DisplayName = "ISTG"
        CurrentMyCommandItem.Description = "Return the server name of the ISTG server for a site"
        CurrentMyCommandItem.Switch = "/istg"
        CurrentMyCommandItem.ExecuteOnDBLClick = True

        '-----

        CurrentMyCommandItem.SubCommandsCollection = RepAdmin_ISTG.InitializeRepAdminISTGData

        CurrentMyCommandItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve MyCI.Item(ItemIndex)
        MyCI.Item(ItemIndex) = CurrentMyCommandItem
        '------
        CurrentMyCommandItem = InitializeMyCommandItem()

        ' KCC gets Index 17, with its sub-collection from RepAdmin_KCC.
        ItemIndex += 1 : CurrentMyCommandItem.Index = ItemIndex
        CurrentMyCommandItem.DisplayName = "KCC"
        CurrentMyCommandItem.Description = "Force the KCC on targeted domain controller(s) to immediately recalculate its inbound replication topology."
        CurrentMyCommandItem.Switch = "/kcc"
        CurrentMyCommandItem.ExecuteOnDBLClick = True

        '-----

        CurrentMyCommandItem.SubCommandsCollection = RepAdmin_KCC.InitializeRepAdminKCCData

        CurrentMyCommandItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve MyCI.Item(ItemIndex)
        MyCI.Item(ItemIndex) = CurrentMyCommandItem
        '------
        CurrentMyCommandItem = InitializeMyCommandItem()

        ' Latency gets Index 18 and ends that run of three.
        ItemIndex += 1 : CurrentMyCommandItem.Index = ItemIndex
        CurrentMyCommandItem.DisplayName = "Latency"
        CurrentMyCommandItem.Description = "Display the amount of time between replications using the ISTG Keep Alive timestamp"
        CurrentMyCommandItem.Switch = "/latency"
        CurrentMyCommandItem.ExecuteOnDBLClick = True

        '-----

        CurrentMyCommandItem.SubCommandsCollection = RepAdmin_Latency.InitializeRepAdminLatencyData

        CurrentMyCommandItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve MyCI.Item(ItemIndex)
        MyCI.Item(ItemIndex) = CurrentMyCommandItem
        '------
        CurrentMyCommandItem = InitializeMyCommandItem()

        ' Modify reps from gets Index 19. Its Switch "/mod" is not derived from DisplayName. In
        ' every block the two fields are set independently, so renaming a label changes no switch.
        ItemIndex += 1 : CurrentMyCommandItem.Index = ItemIndex
        CurrentMyCommandItem.DisplayName = "Modify reps from"
        CurrentMyCommandItem.Description = "Modify the RepsFrom attribute on a domain controller for the specified naming context and initiate a replication request"
        CurrentMyCommandItem.Switch = "/mod"

        '-----

        CurrentMyCommandItem.SubCommandsCollection = Initialize_RepAdmin_Modify_Data.InitializeRepAdminModifyData

        CurrentMyCommandItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve MyCI.Item(ItemIndex)
        MyCI.Item(ItemIndex) = CurrentMyCommandItem
        '------
        CurrentMyCommandItem = InitializeMyCommandItem()

        ' Options gets Index 20. It sets ExecuteOnDBLClick, unlike Modify reps from before it.
        ItemIndex += 1 : CurrentMyCommandItem.Index = ItemIndex
        CurrentMyCommandItem.DisplayName = "Options"
        CurrentMyCommandItem.Description = "Modify the ntdssettings object of a domain controller"
        CurrentMyCommandItem.Switch = "/options"
        CurrentMyCommandItem.ExecuteOnDBLClick = True

        '-----

        CurrentMyCommandItem.SubCommandsCollection = Initialize_RepAdmin_Options_Data.InitializeRepAdminOptionsData

        CurrentMyCommandItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve MyCI.Item(ItemIndex)
        MyCI.Item(ItemIndex) = CurrentMyCommandItem
        '------
        CurrentMyCommandItem = InitializeMyCommandItem()

        ' List help gets Index 21. It is the last entry built without a sub-collection, after CSV
        ' help, Help, Expert help and Old help. Every entry after it builds one.
        ItemIndex += 1 : CurrentMyCommandItem.Index = ItemIndex
        ' List help sets no Description and gets no sub-collection.
        CurrentMyCommandItem.DisplayName = "List help"
        CurrentMyCommandItem.Switch = "/listhelp"
        CurrentMyCommandItem.ExecuteOnDBLClick = True

        '-----

        CurrentMyCommandItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve MyCI.Item(ItemIndex)
        MyCI.Item(ItemIndex) = CurrentMyCommandItem

        '------
        CurrentMyCommandItem = InitializeMyCommandItem()

        ' Notify options gets Index 22. It leaves ExecuteOnDBLClick unset.
        ItemIndex += 1 : CurrentMyCommandItem.Index = ItemIndex
        CurrentMyCommandItem.DisplayName = "Notify options"
        CurrentMyCommandItem.Description = "Display and set the notification timing settings for replication of a directory partition"
        CurrentMyCommandItem.Switch = "/notifyopt"

        '-----

        CurrentMyCommandItem.SubCommandsCollection = RepAdmin_NotifyOpt.InitializeRepAdminNotifyOptData

        CurrentMyCommandItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve MyCI.Item(ItemIndex)
        MyCI.Item(ItemIndex) = CurrentMyCommandItem
        '------
        CurrentMyCommandItem = InitializeMyCommandItem()

        ' Queue gets Index 23. It sets ExecuteOnDBLClick and builds its sub-collection from
        ' RepAdmin_Queue.
        ItemIndex += 1 : CurrentMyCommandItem.Index = ItemIndex
        CurrentMyCommandItem.DisplayName = "Queue"
        CurrentMyCommandItem.Description = "Display inbound replication requests that a DC needs to issue to become consistent with its source replication partners."
        CurrentMyCommandItem.Switch = "/queue"
        CurrentMyCommandItem.ExecuteOnDBLClick = True

        '-----

        CurrentMyCommandItem.SubCommandsCollection = RepAdmin_Queue.InitializeRepAdminQueueData

        CurrentMyCommandItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve MyCI.Item(ItemIndex)
        MyCI.Item(ItemIndex) = CurrentMyCommandItem
        '------
        CurrentMyCommandItem = InitializeMyCommandItem()

        ' Query sites gets Index 24. It leaves ExecuteOnDBLClick unset.
        ItemIndex += 1 : CurrentMyCommandItem.Index = ItemIndex
        CurrentMyCommandItem.DisplayName = "Query sites"
        CurrentMyCommandItem.Description = "Use routing information to determine cost of a route from a site to another site or sites"
        CurrentMyCommandItem.Switch = "/querysites"

        '-----

        CurrentMyCommandItem.SubCommandsCollection = RepAdmin_QuerySites.InitializeRepAdminQuerySitesData

        CurrentMyCommandItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve MyCI.Item(ItemIndex)
        MyCI.Item(ItemIndex) = CurrentMyCommandItem
        '------
        CurrentMyCommandItem = InitializeMyCommandItem()

        ' Re-host gets Index 25. Its long Description is a single string literal and is assigned
        ' in one step.
        ItemIndex += 1 : CurrentMyCommandItem.Index = ItemIndex
        CurrentMyCommandItem.DisplayName = "Re-host"
        CurrentMyCommandItem.Description = "Instruct a global catalog to drop its copy of a read-only domain partition, then perform a full sync of that partition from a domain controller that contains a writable copy of that partition."
        CurrentMyCommandItem.Switch = "/rehost"

        '-----

        CurrentMyCommandItem.SubCommandsCollection = Initialize_RepAdmin_ReHost_Data.InitializeRepAdminReHostData

        CurrentMyCommandItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve MyCI.Item(ItemIndex)
        MyCI.Item(ItemIndex) = CurrentMyCommandItem
        '------
        CurrentMyCommandItem = InitializeMyCommandItem()

        ' Remove gets Index 26. It is the third entry with an empty Description and no Switch,
        ' after Add and Delete.
        ItemIndex += 1 : CurrentMyCommandItem.Index = ItemIndex
        CurrentMyCommandItem.DisplayName = "Remove"
        ' Empty Description and no Switch, as with Add and Delete.
        CurrentMyCommandItem.Description = ""

        '-----

        CurrentMyCommandItem.SubCommandsCollection = Initialize_RepAdmin_Remove_Data.InitializeRepAdminRemoveData

        CurrentMyCommandItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve MyCI.Item(ItemIndex)
        MyCI.Item(ItemIndex) = CurrentMyCommandItem

        '------
        CurrentMyCommandItem = InitializeMyCommandItem()

        ' Replication gets Index 27.
        ItemIndex += 1 : CurrentMyCommandItem.Index = ItemIndex
        CurrentMyCommandItem.DisplayName = "Replication"
        ' Empty Description and no Switch. Only its sub-collection gives it content.
        CurrentMyCommandItem.Description = ""

        '-----

        CurrentMyCommandItem.SubCommandsCollection = Initialize_RepAdmin_Replication_Data.InitializeRepAdminReplicationData

        CurrentMyCommandItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve MyCI.Item(ItemIndex)
        MyCI.Item(ItemIndex) = CurrentMyCommandItem

        '------
        CurrentMyCommandItem = InitializeMyCommandItem()

        ' Replicate gets Index 28. Although its label is close to Replication's, it is a separate
        ' entry with its own initializer, Initialize_RepAdmin_Replicate_Data, and its own slot.
        ItemIndex += 1 : CurrentMyCommandItem.Index = ItemIndex
        CurrentMyCommandItem.DisplayName = "Replicate"
        ' Empty Description and no Switch, as with Replication.
        CurrentMyCommandItem.Description = ""

        '-----

        CurrentMyCommandItem.SubCommandsCollection = Initialize_RepAdmin_Replicate_Data.InitializeRepAdminReplicateData

        CurrentMyCommandItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve MyCI.Item(ItemIndex)
        MyCI.Item(ItemIndex) = CurrentMyCommandItem

        '------
        CurrentMyCommandItem = InitializeMyCommandItem()

        ' Set attribute gets Index 29.
        ItemIndex += 1 : CurrentMyCommandItem.Index = ItemIndex
        CurrentMyCommandItem.DisplayName = "Set attribute"
        CurrentMyCommandItem.Description = "Sets/modify the value of an attribute."
        CurrentMyCommandItem.Switch = "/setattr"

        '-----

        CurrentMyCommandItem.SubCommandsCollection = Initialize_RepAdmin_Set_Attribute_Data.InitializeRepAdminSetAttributeData

        CurrentMyCommandItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve MyCI.Item(ItemIndex)
        MyCI.Item(ItemIndex) = CurrentMyCommandItem
        '------
        CurrentMyCommandItem = InitializeMyCommandItem()

        ' Site options gets Index 30. It is the last entry but one to set ExecuteOnDBLClick. After
        ' it, only View list sets the flag.
        ItemIndex += 1 : CurrentMyCommandItem.Index = ItemIndex
        CurrentMyCommandItem.DisplayName = "Site options"
        CurrentMyCommandItem.Description = "Modify the options attribute of an NTDS Site Settings Object."
        CurrentMyCommandItem.Switch = "/siteoptions"
        CurrentMyCommandItem.ExecuteOnDBLClick = True

        '-----

        CurrentMyCommandItem.SubCommandsCollection = Initialize_RepAdmin_Site_Options_Data.InitializeRepAdminSiteOptionsData

        CurrentMyCommandItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve MyCI.Item(ItemIndex)
        MyCI.Item(ItemIndex) = CurrentMyCommandItem
        '------
        CurrentMyCommandItem = InitializeMyCommandItem()

        ' Registry key gets Index 31.
        ItemIndex += 1 : CurrentMyCommandItem.Index = ItemIndex
        CurrentMyCommandItem.DisplayName = "Registry key"
        ' Visual Basic string literals do not treat the backslash as an escape character, so the
        ' registry path in this Description is stored exactly as written.
        CurrentMyCommandItem.Description = "Enables or disable the values for registry keys under HKLM\system\ccs\services\ntds\parameters"
        CurrentMyCommandItem.Switch = "/regkey"

        '-----

        CurrentMyCommandItem.SubCommandsCollection = Initialize_RepAdmin_Registry_Key_Data.InitializeRepAdminRegistryKeyData

        CurrentMyCommandItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve MyCI.Item(ItemIndex)
        MyCI.Item(ItemIndex) = CurrentMyCommandItem
        '------
        CurrentMyCommandItem = InitializeMyCommandItem()

        ' Rebuild GC gets Index 32.
        ItemIndex += 1 : CurrentMyCommandItem.Index = ItemIndex
        CurrentMyCommandItem.DisplayName = "Rebuild GC"
        CurrentMyCommandItem.Description = "Rebuild all GC partitions"
        CurrentMyCommandItem.Switch = "/rebuildgc"

        '-----

        CurrentMyCommandItem.SubCommandsCollection = Initialize_RepAdmin_Rebuild_GC_Data.InitializeRepAdminRebuildGCData

        CurrentMyCommandItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve MyCI.Item(ItemIndex)
        MyCI.Item(ItemIndex) = CurrentMyCommandItem
        '------
        CurrentMyCommandItem = InitializeMyCommandItem()

        ' Show gets Index 33. It is the only entry with a sub-collection that does not assign
        ' Description at all. Add, Delete, Remove, Replication and Replicate at least set
        ' Description to "".
        ItemIndex += 1 : CurrentMyCommandItem.Index = ItemIndex
        ' Neither Description nor Switch is set here. Both keep the values from
        ' InitializeMyCommandItem.
        CurrentMyCommandItem.DisplayName = "Show"

        '-----

        CurrentMyCommandItem.SubCommandsCollection = RepAdmin_Show.InitializeRepAdminShowData

        CurrentMyCommandItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve MyCI.Item(ItemIndex)
        MyCI.Item(ItemIndex) = CurrentMyCommandItem
        '------
        CurrentMyCommandItem = InitializeMyCommandItem()

        ' Sync all gets Index 34. It leaves ExecuteOnDBLClick unset.
        ItemIndex += 1 : CurrentMyCommandItem.Index = ItemIndex
        CurrentMyCommandItem.DisplayName = "Sync all"
        CurrentMyCommandItem.Description = "Synchronize a domain controller with all replication partners"
        CurrentMyCommandItem.Switch = "/syncall"

        '-----

        CurrentMyCommandItem.SubCommandsCollection = RepAdmin_Syncall.InitializeRepAdminSyncallData

        CurrentMyCommandItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve MyCI.Item(ItemIndex)
        MyCI.Item(ItemIndex) = CurrentMyCommandItem
        '------
        CurrentMyCommandItem = InitializeMyCommandItem()

        ' View list gets Index 35 and is the last entry. ItemIndex is 35 when this block ends, and
        ' that is the value the Count line below uses.
        ItemIndex += 1 : CurrentMyCommandItem.Index = ItemIndex
        CurrentMyCommandItem.DisplayName = "View list"
        CurrentMyCommandItem.Description = "Display a list of domain controllers"
        CurrentMyCommandItem.Switch = "/viewlist"
        CurrentMyCommandItem.ExecuteOnDBLClick = True

        '-----

        CurrentMyCommandItem.SubCommandsCollection = RepAdmin_ViewList.InitializeRepAdminViewListData

        CurrentMyCommandItem.SyntaxPosition = globalNextSyntaxPosition_
        ReDim Preserve MyCI.Item(ItemIndex)
        MyCI.Item(ItemIndex) = CurrentMyCommandItem

        ' Count is set only here, once every item is stored. With 36 blocks the last ItemIndex is
        ' 35, so Count is 36. An item appended after this line would sit past Count.
        MyCI.Count = ItemIndex + 1

        ' Puts the counter back to its value on entry. It must stay after the last sub-collection
        ' is built, or the later initializers would run at the lower value.
        globalNextSyntaxPosition_ -= 1
        ' Returned after the counter is lowered. The caller gets the filled list with Count 36,
        ' and the counter carries no change from this function's own raise and lower.
        Return MyCI
    End Function
End Module
