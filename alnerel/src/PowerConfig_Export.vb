''' <summary>
''' Builds the option list for exporting a scheme to a file. It holds a required file-name box with
''' a save dialog, then the shared GUID item. Unlike the other scheme lists, the file name comes
''' first, so the GUID item gets index 1 and position 4.
''' </summary>
Module PowerConfig_Export
    Public Function InitializePowerConfigExportData() As MyCommandItemCollection
        InitializePowerConfigExportData.ExtractDataOfSelectedItemOnly = False : InitializePowerConfigExportData.IsEndOfBranch = True : InitializePowerConfigExportData.CurrentlySelectedItemIndex = -1
        Dim m As MyCommandItem
        Dim DeclaratorIndex As Integer = -1
        Dim ItemSyntaxDisplayOrder As Integer = 2

        m = InitializeMyCommandItem()
        ' The counters go from -1 and 2 to index 0 and position 3 for the file name.
        DeclaratorIndex += 1 : ItemSyntaxDisplayOrder += 1

        m.Index = DeclaratorIndex
        m.DisplayName = "File Name"
        m.BrowseDialogType = BrowseDialogTypeStruct.FileSave
        m.InputControlType = InputControlTypeEnum.TextBox
        m.AutoQuote = True
        m.IsRequired = True
        m.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        m.SyntaxPosition = ItemSyntaxDisplayOrder
        ReDim Preserve InitializePowerConfigExportData.Item(DeclaratorIndex) : InitializePowerConfigExportData.Item(DeclaratorIndex) = m

        '--------------------------------------------------------------------------------------
        '/guid switch
        '--------------------------------------------------------------------------------------
        DeclaratorIndex += 1 : ItemSyntaxDisplayOrder += 1
        ' The shared GUID item is copied in, and then its Index and SyntaxPosition are overwritten
        ' with 1 and 4 to follow the file name.
        ReDim Preserve InitializePowerConfigExportData.Item(DeclaratorIndex) : InitializePowerConfigExportData.Item(DeclaratorIndex) = InitializePowerConfigGUIDSharedSwitchData() : InitializePowerConfigExportData.Item(DeclaratorIndex).Index = DeclaratorIndex : InitializePowerConfigExportData.Item(DeclaratorIndex).SyntaxPosition = ItemSyntaxDisplayOrder

        ' Count is 2.
        InitializePowerConfigExportData.Count = DeclaratorIndex + 1
    End Function
End Module
