''' <summary>
''' Builds the top level of the netsh wlan command tree as nine alternative subcommands. Each has a
''' display name, a fuller description and the switch token, and seven also have a nested collection
''' returned by another module's initializer. Entries are appended one at a time by growing the
''' array with ReDim Preserve, and Count is fixed only at the end, from the last index used. Syntax
''' positions come from the shared counter globalNextSyntaxPosition_. This function advances the
''' counter once for its own level, then rewinds it before each entry, so every child initializer
''' starts counting from the same base.
''' </summary>
Module WLAN
    Function InitializeNetshWLANData() As MyCommandItemCollection

        ' This flag is True here, unlike in the netstat collection; a selection index of -1 lies
        ' outside the slots, so nothing starts out selected.
        InitializeNetshWLANData.ExtractDataOfSelectedItemOnly = True
        InitializeNetshWLANData.CurrentlySelectedItemIndex = -1

        ' iCount starts at -1 so that the first increment makes it 0, the first slot.
        Dim iCount As Integer = -1
        ' This level takes the position just after whatever the caller left in the counter; if the
        ' counter holds 4 on entry, every entry below gets position 5.
        globalNextSyntaxPosition_ += 1
        Dim iSyntaxPos As Integer = globalNextSyntaxPosition_

        iCount += 1
        ' Rewinding the counter before each entry means the initializer called for that entry
        ' starts from this level's position, not from wherever the previous entry's initializer
        ' left the counter; moving or dropping this line shifts the positions of every later
        ' subtree.
        globalNextSyntaxPosition_ = iSyntaxPos
        ' ReDim Preserve keeps the entries already filled while adding one slot, so the array
        ' length is iCount + 1 after this line.
        ReDim Preserve InitializeNetshWLANData.Item(iCount)
        InitializeNetshWLANData.Item(iCount).DisplayName = "add"
        InitializeNetshWLANData.Item(iCount).FullName = "add configuration entry"
        ' Every entry at this level gets the same position, iSyntaxPos.
        InitializeNetshWLANData.Item(iCount).SyntaxPosition = iSyntaxPos
        InitializeNetshWLANData.Item(iCount).Switch = "add"
        InitializeNetshWLANData.Item(iCount).Index = iCount
        ' The child collection is built right here, while the counter still holds this level's
        ' position.
        InitializeNetshWLANData.Item(iCount).SubCommandsCollection = WLAN_Add.InitializeNetshWLANAddData()

        iCount += 1
        globalNextSyntaxPosition_ = iSyntaxPos
        ReDim Preserve InitializeNetshWLANData.Item(iCount)
        InitializeNetshWLANData.Item(iCount).DisplayName = "connect"
        InitializeNetshWLANData.Item(iCount).FullName = "Connect to a wireless network"
        InitializeNetshWLANData.Item(iCount).SyntaxPosition = iSyntaxPos
        InitializeNetshWLANData.Item(iCount).Switch = "connect"
        InitializeNetshWLANData.Item(iCount).Index = iCount
        InitializeNetshWLANData.Item(iCount).SubCommandsCollection = WLAN_Connect.InitializeNetshWLANConnectData()

        iCount += 1
        globalNextSyntaxPosition_ = iSyntaxPos
        ReDim Preserve InitializeNetshWLANData.Item(iCount)
        InitializeNetshWLANData.Item(iCount).DisplayName = "delete"
        InitializeNetshWLANData.Item(iCount).FullName = "delete configuration entry"
        InitializeNetshWLANData.Item(iCount).SyntaxPosition = iSyntaxPos
        InitializeNetshWLANData.Item(iCount).Switch = "delete"
        InitializeNetshWLANData.Item(iCount).Index = iCount
        InitializeNetshWLANData.Item(iCount).SubCommandsCollection = WLAN_Delete.InitializeNetshWLANDeleteData()

        iCount += 1
        globalNextSyntaxPosition_ = iSyntaxPos
        ReDim Preserve InitializeNetshWLANData.Item(iCount)
        InitializeNetshWLANData.Item(iCount).DisplayName = "disconnect"
        InitializeNetshWLANData.Item(iCount).FullName = "disconnect from a wireless network"
        InitializeNetshWLANData.Item(iCount).SyntaxPosition = iSyntaxPos
        InitializeNetshWLANData.Item(iCount).Switch = "disconnect"
        InitializeNetshWLANData.Item(iCount).Index = iCount
        InitializeNetshWLANData.Item(iCount).ExecuteOnDBLClick = True
        InitializeNetshWLANData.Item(iCount).SubCommandsCollection = WLAN_Disconnect.InitializeNetshWLANDisconnectData()

        iCount += 1
        globalNextSyntaxPosition_ = iSyntaxPos
        ReDim Preserve InitializeNetshWLANData.Item(iCount)
        InitializeNetshWLANData.Item(iCount).DisplayName = "export profile"
        InitializeNetshWLANData.Item(iCount).FullName = "Save WLAN profiles to XML files"
        InitializeNetshWLANData.Item(iCount).SyntaxPosition = iSyntaxPos
        InitializeNetshWLANData.Item(iCount).Switch = "export profile"
        InitializeNetshWLANData.Item(iCount).Index = iCount
        InitializeNetshWLANData.Item(iCount).ExecuteOnDBLClick = True
        InitializeNetshWLANData.Item(iCount).SubCommandsCollection = WLAN_Export_Profile.InitializeNetshWLANExportProfileData()

        iCount += 1
        globalNextSyntaxPosition_ = iSyntaxPos
        ReDim Preserve InitializeNetshWLANData.Item(iCount)
        ' Dump and Help have no sub-collection; they only run on double-click.
        InitializeNetshWLANData.Item(iCount).DisplayName = "Dump"
        InitializeNetshWLANData.Item(iCount).FullName = "Display configuration script"
        InitializeNetshWLANData.Item(iCount).SyntaxPosition = iSyntaxPos
        InitializeNetshWLANData.Item(iCount).Switch = "dump"
        InitializeNetshWLANData.Item(iCount).Index = iCount
        InitializeNetshWLANData.Item(iCount).ExecuteOnDBLClick = True

        iCount += 1
        globalNextSyntaxPosition_ = iSyntaxPos
        ReDim Preserve InitializeNetshWLANData.Item(iCount)
        InitializeNetshWLANData.Item(iCount).DisplayName = "Help"
        InitializeNetshWLANData.Item(iCount).SyntaxPosition = iSyntaxPos
        ' Help uses ? as its switch and has no FullName; it is not the last entry, so its Index is
        ' 6 while set and Show follow at 7 and 8.
        InitializeNetshWLANData.Item(iCount).Switch = "?"
        InitializeNetshWLANData.Item(iCount).Index = iCount
        InitializeNetshWLANData.Item(iCount).ExecuteOnDBLClick = True

        iCount += 1
        globalNextSyntaxPosition_ = iSyntaxPos
        ReDim Preserve InitializeNetshWLANData.Item(iCount)
        InitializeNetshWLANData.Item(iCount).DisplayName = "set"
        InitializeNetshWLANData.Item(iCount).FullName = "set Configuration settings"
        InitializeNetshWLANData.Item(iCount).SyntaxPosition = iSyntaxPos
        InitializeNetshWLANData.Item(iCount).Switch = "set"
        InitializeNetshWLANData.Item(iCount).Index = iCount
        InitializeNetshWLANData.Item(iCount).SubCommandsCollection = WLAN_Set.InitializeNetshWLANSetData()

        iCount += 1
        globalNextSyntaxPosition_ = iSyntaxPos
        ReDim Preserve InitializeNetshWLANData.Item(iCount)
        InitializeNetshWLANData.Item(iCount).DisplayName = "Show"
        InitializeNetshWLANData.Item(iCount).FullName = "Display information"
        InitializeNetshWLANData.Item(iCount).SyntaxPosition = iSyntaxPos
        InitializeNetshWLANData.Item(iCount).Switch = "show"
        InitializeNetshWLANData.Item(iCount).Index = iCount
        InitializeNetshWLANData.Item(iCount).SubCommandsCollection = WLAN_Show.InitializeNetshWLANShowData()

        ' Count is derived from the last index rather than written as a constant, so adding or
        ' removing a block keeps it correct; here iCount ends at 8, which gives 9.
        InitializeNetshWLANData.Count = iCount + 1
    End Function
End Module
