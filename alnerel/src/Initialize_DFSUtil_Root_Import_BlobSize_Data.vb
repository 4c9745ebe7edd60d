''' <summary>
''' Builds the option list for the blob size command. The list holds a required XML file picked
''' through an open dialog and a help entry. Both are appended with ReDim Preserve and take
''' positions base+1 and base+2 from a local copy of globalNextSyntaxPosition_. The list is flagged
''' as a branch end with CurrentlySelectedItemIndex at -1, so nothing starts selected.
''' </summary>
Module Initialize_DFSUtil_Root_Import_BlobSize_Data

    ''' <summary>
    ''' Blob size takes only the XML file to read, plus help. globalNextSyntaxPosition_ is read but
    ''' never changed here.
    ''' </summary>
    Function InitializeDFSUtilRootImportBlobSizeData() As MyCommandItemCollection


        InitializeDFSUtilRootImportBlobSizeData.ExtractDataOfSelectedItemOnly = False

        InitializeDFSUtilRootImportBlobSizeData.IsEndOfBranch = True
        InitializeDFSUtilRootImportBlobSizeData.CurrentlySelectedItemIndex = -1

        Dim k As MyCommandItem
        k = New MyCommandItem

        Dim SubCommandsIndex As Integer = -1
        ' Called from InitializeDFSUtilRootImportData while that function holds the global one
        ' higher, so a base of 2 there gives positions 3 and 4 here.
        Dim SubCommandsSyntaxPosition As Integer = globalNextSyntaxPosition_


        k = InitializeMyCommandItem()

        SubCommandsIndex += 1
        SubCommandsSyntaxPosition += 1
        k.Index = SubCommandsIndex

        k.DisplayName = "XML Configuration File"
        k.InputControlType = InputControlTypeEnum.TextBox
        ' FileOpen here matches the read side, while the export list uses FileSave. The filter
        ' restricts the dialog to *.xml using the description|pattern form of .NET file dialogs.
        k.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        k.IsRequired = True
        k.AutoQuote = True
        k.FileFilterString = "XML files(*.xml)|*.xml"
        k.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        k.SyntaxPosition = SubCommandsSyntaxPosition

        ReDim Preserve InitializeDFSUtilRootImportBlobSizeData.Item(SubCommandsIndex)
        InitializeDFSUtilRootImportBlobSizeData.Item(SubCommandsIndex) = k


        Dim h As MyCommandItem
        ' The help entry starts from New MyCommandItem instead of InitializeMyCommandItem, and its
        ' fields are set one by one below.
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

        ReDim Preserve InitializeDFSUtilRootImportBlobSizeData.Item(SubCommandsIndex)
        InitializeDFSUtilRootImportBlobSizeData.Item(SubCommandsIndex) = h

        ' Indexes 0 and 1 were filled, so Count is 2.
        InitializeDFSUtilRootImportBlobSizeData.Count = SubCommandsIndex + 1

        Return InitializeDFSUtilRootImportBlobSizeData

    End Function

End Module
