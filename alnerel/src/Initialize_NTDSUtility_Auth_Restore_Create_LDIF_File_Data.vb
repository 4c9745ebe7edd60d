''' <summary>
''' Builds a one-entry argument list whose only item is a required, auto-quoted text box for a file,
''' with a file-open browse dialog attached. The collection is flagged as a branch end and extracts
''' data from all items rather than only the selected one. It starts with CurrentlySelectedItemIndex
''' at -1, which lies outside the 0-based item range.
''' </summary>
Module Initialize_NTDSUtility_Auth_Restore_Create_LDIF_File_Data
    Public Function InitializeNTDSUtilityAuthRestoreCreateLDIFFileData() As MyCommandItemCollection
        InitializeNTDSUtilityAuthRestoreCreateLDIFFileData.ExtractDataOfSelectedItemOnly = False
        InitializeNTDSUtilityAuthRestoreCreateLDIFFileData.IsEndOfBranch = True
        InitializeNTDSUtilityAuthRestoreCreateLDIFFileData.CurrentlySelectedItemIndex = -1
        Dim tmpMyCommandItem As MyCommandItem
        Dim i As Integer = -1
        Dim SyntaxPosition As Integer = globalNextSyntaxPosition_

        tmpMyCommandItem = InitializeMyCommandItem()
        i = i + 1
        ' Positions continue from the global counter, so this entry lands at globalNextSyntaxPosition_
        ' + 1.
        SyntaxPosition = SyntaxPosition + 1
        tmpMyCommandItem.Index = i
        tmpMyCommandItem.DisplayName = "NTDSUtil generated File"
        tmpMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tmpMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        tmpMyCommandItem.IsRequired = True
        tmpMyCommandItem.AutoQuote = True
        tmpMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpMyCommandItem.SyntaxPosition = SyntaxPosition
        ' ReDim Preserve grows Item to hold index 0 before the item is stored there; without it,
        ' the assignment below would index an array that has not been allocated.
        ReDim Preserve InitializeNTDSUtilityAuthRestoreCreateLDIFFileData.Item(i)
        InitializeNTDSUtilityAuthRestoreCreateLDIFFileData.Item(i) = tmpMyCommandItem

        InitializeNTDSUtilityAuthRestoreCreateLDIFFileData.Count = i + 1
    End Function
End Module
