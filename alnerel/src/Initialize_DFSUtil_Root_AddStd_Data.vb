''' <summary>
''' Builds the fixed option list for the AddStd command: a required namespace path item taken from
''' InitializeDFSUtilNamespaceUNCSharedSwitchData, a quoted free-text comment box, and a help entry
''' with switch /?. Items are appended one at a time to the Item array with ReDim Preserve. Each
''' item gets its array index and a syntax position counted up from globalNextSyntaxPosition_. The
''' list is flagged as a branch end with no item selected.
''' </summary>
Module Initialize_DFSUtil_Root_AddStd_Data

    ''' <summary>
    ''' The result is built in place through the function-name return variable and then returned.
    ''' SubCommandsIndex starts at -1, so the first increment yields slot 0 and the last written
    ''' slot is 2.
    ''' </summary>
    Function InitializeDFSUtilRootAddStdData() As MyCommandItemCollection


        InitializeDFSUtilRootAddStdData.ExtractDataOfSelectedItemOnly = False

        InitializeDFSUtilRootAddStdData.IsEndOfBranch = True
        InitializeDFSUtilRootAddStdData.CurrentlySelectedItemIndex = -1

        Dim k As MyCommandItem
        k = New MyCommandItem

        Dim SubCommandsIndex As Integer = -1
        ' Local copy of the base, so globalNextSyntaxPosition_ is not changed. With a base of 2 the
        ' three items get 3, 4 and 5.
        Dim SubCommandsSyntaxPosition As Integer = globalNextSyntaxPosition_


        SubCommandsIndex += 1
        SubCommandsSyntaxPosition += 1

        ' ReDim Preserve grows Item to SubCommandsIndex + 1 slots and keeps the earlier entries,
        ' so the index must be raised before each resize.
        ReDim Preserve InitializeDFSUtilRootAddStdData.Item(SubCommandsIndex)
        InitializeDFSUtilRootAddStdData.Item(SubCommandsIndex) = InitializeDFSUtilNamespaceUNCSharedSwitchData()
        ' Index, SyntaxPosition and IsRequired are assigned after the shared item is stored, so
        ' they replace whatever the shared builder set for those fields in this slot.
        InitializeDFSUtilRootAddStdData.Item(SubCommandsIndex).Index = SubCommandsIndex
        InitializeDFSUtilRootAddStdData.Item(SubCommandsIndex).SyntaxPosition = SubCommandsSyntaxPosition
        InitializeDFSUtilRootAddStdData.Item(SubCommandsIndex).IsRequired = True

        k = InitializeMyCommandItem()
        SubCommandsIndex = SubCommandsIndex + 1
        SubCommandsSyntaxPosition += 1
        k.Index = SubCommandsIndex

        k.DisplayName = "Comment"
        k.InputControlType = InputControlTypeEnum.TextBox
        k.AutoQuote = True
        k.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        k.SyntaxPosition = SubCommandsSyntaxPosition
        ReDim Preserve InitializeDFSUtilRootAddStdData.Item(SubCommandsIndex)
        InitializeDFSUtilRootAddStdData.Item(SubCommandsIndex) = k


        Dim h As MyCommandItem
        h = New MyCommandItem

        SubCommandsIndex = SubCommandsIndex + 1
        SubCommandsSyntaxPosition += 1
        h.Index = SubCommandsIndex
        h.DisplayName = "Help"
        h.Switch = "/?"
        h.ExecuteOnDBLClick = True
        h.PermanentBgColor = globalHelpItemBackgroundColoR_
        h.IsHelpItem = True
        h.SyntaxPosition = SubCommandsSyntaxPosition

        ReDim Preserve InitializeDFSUtilRootAddStdData.Item(SubCommandsIndex)
        InitializeDFSUtilRootAddStdData.Item(SubCommandsIndex) = h

        ' The last index is 2, so Count becomes 3, one past the highest slot.
        InitializeDFSUtilRootAddStdData.Count = SubCommandsIndex + 1

        Return InitializeDFSUtilRootAddStdData

    End Function

End Module
