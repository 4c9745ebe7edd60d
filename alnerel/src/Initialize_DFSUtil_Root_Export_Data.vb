''' <summary>
''' Builds the option list for the export command. It holds a required namespace path item from the
''' shared builder, a required XML file chosen through a save dialog, two checkbox switches (verbose
''' and downlevel) and a help entry. It uses the same append pattern as the other leaf lists: raise
''' the index, raise a local copy of the position base, then grow Item with ReDim Preserve. With
''' globalNextSyntaxPosition_ at 2, the five items get positions 3 to 7 and Count ends at 5.
''' </summary>
Module Initialize_DFSUtil_Root_Export_Data

    ''' <summary>
    ''' SubCommandsIndex starts at -1, so the first increment yields slot 0, and the function-name
    ''' variable is returned as the result.
    ''' </summary>
    Function InitializeDFSUtilRootExportData() As MyCommandItemCollection


        InitializeDFSUtilRootExportData.ExtractDataOfSelectedItemOnly = False

        InitializeDFSUtilRootExportData.IsEndOfBranch = True
        InitializeDFSUtilRootExportData.CurrentlySelectedItemIndex = -1


        Dim k As MyCommandItem
        k = New MyCommandItem

        Dim SubCommandsIndex As Integer = -1
        ' Only this local copy is incremented, so builders called after this one still see the
        ' same base in globalNextSyntaxPosition_.
        Dim SubCommandsSyntaxPosition As Integer = globalNextSyntaxPosition_

        SubCommandsIndex += 1
        SubCommandsSyntaxPosition += 1
        ReDim Preserve InitializeDFSUtilRootExportData.Item(SubCommandsIndex)
        InitializeDFSUtilRootExportData.Item(SubCommandsIndex) = InitializeDFSUtilNamespaceUNCSharedSwitchData()
        ' These three fields are set after the shared item is stored, so they override what
        ' InitializeDFSUtilNamespaceUNCSharedSwitchData put there for this slot.
        InitializeDFSUtilRootExportData.Item(SubCommandsIndex).Index = SubCommandsIndex
        InitializeDFSUtilRootExportData.Item(SubCommandsIndex).SyntaxPosition = SubCommandsSyntaxPosition
        InitializeDFSUtilRootExportData.Item(SubCommandsIndex).IsRequired = True



        k = InitializeMyCommandItem()
        SubCommandsIndex = SubCommandsIndex + 1
        SubCommandsSyntaxPosition += 1
        k.Index = SubCommandsIndex

        k.DisplayName = "XML Configuration File"
        k.InputControlType = InputControlTypeEnum.TextBox
        ' FileSave differs from the FileOpen used by the import lists, and a save dialog lets the
        ' user name a file that does not exist yet. The filter string uses the description|pattern
        ' form of .NET file dialogs.
        k.BrowseDialogType = BrowseDialogTypeStruct.FileSave
        k.IsRequired = True
        k.AutoQuote = True
        k.FileFilterString = "XML files(*.xml)|*.xml"
        k.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        k.SyntaxPosition = SubCommandsSyntaxPosition
        ReDim Preserve InitializeDFSUtilRootExportData.Item(SubCommandsIndex)
        InitializeDFSUtilRootExportData.Item(SubCommandsIndex) = k


        k = InitializeMyCommandItem()
        SubCommandsIndex = SubCommandsIndex + 1
        SubCommandsSyntaxPosition += 1
        k.Index = SubCommandsIndex
        k.DisplayName = "Verbose"
        ' Checkbox items carry a Switch text, while the text box items here have none. Order still
        ' matters because each item takes the next syntax position.
        k.Switch = "verbose"
        k.InputControlType = InputControlTypeEnum.CheckBox
        k.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        k.SyntaxPosition = SubCommandsSyntaxPosition
        ReDim Preserve InitializeDFSUtilRootExportData.Item(SubCommandsIndex)
        InitializeDFSUtilRootExportData.Item(SubCommandsIndex) = k


        k = InitializeMyCommandItem()
        SubCommandsIndex = SubCommandsIndex + 1
        SubCommandsSyntaxPosition += 1
        k.Index = SubCommandsIndex
        k.DisplayName = "Down Level (Save As Text File Compatible With Server 2003 Support Tools Version Of DFS Utility)"
        ' Positions follow build order, so inserting an item before this one shifts downlevel and
        ' help up by one.
        k.Switch = "downlevel"
        k.InputControlType = InputControlTypeEnum.CheckBox
        k.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        k.SyntaxPosition = SubCommandsSyntaxPosition
        ReDim Preserve InitializeDFSUtilRootExportData.Item(SubCommandsIndex)
        InitializeDFSUtilRootExportData.Item(SubCommandsIndex) = k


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

        ReDim Preserve InitializeDFSUtilRootExportData.Item(SubCommandsIndex)
        InitializeDFSUtilRootExportData.Item(SubCommandsIndex) = h

        ' The last index is 4 (namespace, file, verbose, downlevel, help), so Count is 5.
        InitializeDFSUtilRootExportData.Count = SubCommandsIndex + 1

        Return InitializeDFSUtilRootExportData

    End Function

End Module
