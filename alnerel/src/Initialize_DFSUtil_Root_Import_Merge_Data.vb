''' <summary>
''' Builds the option list for the merge choice under import. It holds a required XML file from an
''' open dialog, a required destination share, nobackup and verbose checkboxes, and help. The layout
''' matches the set list except that the first entry accepts only an XML file, not a share path.
''' Each item takes the next index and the next position from a local copy of
''' globalNextSyntaxPosition_ and is appended with ReDim Preserve, giving Count 5.
''' </summary>
Module Initialize_DFSUtil_Root_Import_Merge_Data

    ''' <summary>
    ''' Called from InitializeDFSUtilRootImportData while the global is raised. The global is only
    ''' read here, so calling this builder does not shift the base seen by the compare and blobsize
    ''' builders that follow.
    ''' </summary>
    Function InitializeDFSUtilRootImportMergeData() As MyCommandItemCollection


        InitializeDFSUtilRootImportMergeData.ExtractDataOfSelectedItemOnly = False

        InitializeDFSUtilRootImportMergeData.IsEndOfBranch = True
        InitializeDFSUtilRootImportMergeData.CurrentlySelectedItemIndex = -1


        Dim k As MyCommandItem
        k = New MyCommandItem

        Dim SubCommandsIndex As Integer = -1
        ' Local copy of the base. With globalNextSyntaxPosition_ at 2, the five items get positions 3
        ' to 7.
        Dim SubCommandsSyntaxPosition As Integer = globalNextSyntaxPosition_


        k = InitializeMyCommandItem()

        SubCommandsIndex += 1
        ' The position and the index advance together before each item, so item n always has
        ' position base + n + 1.
        SubCommandsSyntaxPosition += 1
        k.Index = SubCommandsIndex

        k.DisplayName = "XML Configuration File"
        k.InputControlType = InputControlTypeEnum.TextBox
        ' The open dialog is filtered to *.xml through the description|pattern string below.
        k.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        k.IsRequired = True
        k.AutoQuote = True
        k.FileFilterString = "XML files(*.xml)|*.xml"
        k.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        k.SyntaxPosition = SubCommandsSyntaxPosition

        ReDim Preserve InitializeDFSUtilRootImportMergeData.Item(SubCommandsIndex)
        InitializeDFSUtilRootImportMergeData.Item(SubCommandsIndex) = k


        k = InitializeMyCommandItem()
        SubCommandsIndex = SubCommandsIndex + 1
        SubCommandsSyntaxPosition += 1
        k.Index = SubCommandsIndex
        ' The destination has no browse dialog type, so it must be typed, and AutoQuote applies to
        ' it like the other text boxes.
        k.DisplayName = "\\Destination Server\Share"
        k.InputControlType = InputControlTypeEnum.TextBox
        k.IsRequired = True
        k.AutoQuote = True
        k.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        k.SyntaxPosition = SubCommandsSyntaxPosition
        ReDim Preserve InitializeDFSUtilRootImportMergeData.Item(SubCommandsIndex)
        InitializeDFSUtilRootImportMergeData.Item(SubCommandsIndex) = k


        k = InitializeMyCommandItem()
        SubCommandsIndex = SubCommandsIndex + 1
        SubCommandsSyntaxPosition += 1
        k.Index = SubCommandsIndex
        k.DisplayName = "Do not create backup file"
        ' Nobackup and verbose are checkboxes with switch texts, and their relative order sets
        ' their positions 5 and 6 when the base is 2.
        k.Switch = "nobackup"
        k.InputControlType = InputControlTypeEnum.CheckBox
        k.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        k.SyntaxPosition = SubCommandsSyntaxPosition
        ReDim Preserve InitializeDFSUtilRootImportMergeData.Item(SubCommandsIndex)
        InitializeDFSUtilRootImportMergeData.Item(SubCommandsIndex) = k


        k = InitializeMyCommandItem()
        SubCommandsIndex = SubCommandsIndex + 1
        SubCommandsSyntaxPosition += 1
        k.Index = SubCommandsIndex
        k.DisplayName = "Verbose"
        k.Switch = "verbose"
        k.InputControlType = InputControlTypeEnum.CheckBox
        k.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        k.SyntaxPosition = SubCommandsSyntaxPosition
        ReDim Preserve InitializeDFSUtilRootImportMergeData.Item(SubCommandsIndex)
        InitializeDFSUtilRootImportMergeData.Item(SubCommandsIndex) = k


        Dim h As MyCommandItem
        ' The help entry starts from New MyCommandItem rather than InitializeMyCommandItem and
        ' takes the last index and position.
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

        ReDim Preserve InitializeDFSUtilRootImportMergeData.Item(SubCommandsIndex)
        InitializeDFSUtilRootImportMergeData.Item(SubCommandsIndex) = h

        ' The last index is 4, so Count is 5.
        InitializeDFSUtilRootImportMergeData.Count = SubCommandsIndex + 1

        Return InitializeDFSUtilRootImportMergeData

    End Function

End Module
