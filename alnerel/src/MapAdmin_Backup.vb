''' <summary>
''' Builds the leaf option list for the MapAdmin backup command. It holds the same computer, user
''' and password entries as the add builder, followed by a required output file name. Entries start
''' from InitializeMyCommandItem and are appended with ReDim Preserve, so Index matches array
''' position. Positions come from a local counter seeded from globalNextSyntaxPosition_, which this
''' call advances only by one.
''' </summary>
Module MapAdmin_Backup

    Function InitializeMapAdminBackupData() As MyCommandItemCollection
        InitializeMapAdminBackupData.ExtractDataOfSelectedItemOnly = False
        InitializeMapAdminBackupData.IsEndOfBranch = True 'since this is it at the lowest subfeature level. There's no more selectable options beyond this node
        ' -1 matches no entry, since Index values start at 0.
        InitializeMapAdminBackupData.CurrentlySelectedItemIndex = -1

        Dim defaultValueItem As New MyCommandItem
        Dim lastIndex As Integer = -1

        ' With the counter at 5 beforehand, it becomes 6, and the entries below take 7 for
        ' computer, 8 for user and 9 for password.
        globalNextSyntaxPosition_ += 1
        Dim mapAdminSyntaxPosition As Integer = globalNextSyntaxPosition_
        '_______________________________________________________________________________________________________
        defaultValueItem = InitializeMyCommandItem()
        lastIndex += 1
        mapAdminSyntaxPosition += 1
        defaultValueItem.Index = lastIndex
        defaultValueItem.DisplayName = "computer"
        ' 54, 52 and 53 are the same group numbers used on the computer, user and password entries
        ' of the add and configure builders.
        defaultValueItem.SharedValuesGroupIndex = 54
        defaultValueItem.InputControlType = InputControlTypeEnum.TextBox
        defaultValueItem.AutoQuote = True
        defaultValueItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        defaultValueItem.SyntaxPosition = mapAdminSyntaxPosition
        ReDim Preserve InitializeMapAdminBackupData.Item(lastIndex)
        InitializeMapAdminBackupData.Item(lastIndex) = defaultValueItem

        '_______________________________________________________________________________________________________
        defaultValueItem = InitializeMyCommandItem()
        lastIndex += 1
        mapAdminSyntaxPosition += 1
        defaultValueItem.Index = lastIndex
        defaultValueItem.DisplayName = "user"
        defaultValueItem.Switch = "-u"
        defaultValueItem.SharedValuesGroupIndex = 52
        defaultValueItem.BrowseDialogType = BrowseDialogTypeStruct.Users
        defaultValueItem.InputControlType = InputControlTypeEnum.TextBox
        defaultValueItem.AutoQuote = True
        defaultValueItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        defaultValueItem.SyntaxPosition = mapAdminSyntaxPosition
        ReDim Preserve InitializeMapAdminBackupData.Item(lastIndex)
        InitializeMapAdminBackupData.Item(lastIndex) = defaultValueItem

        '_______________________________________________________________________________________________________
        defaultValueItem = InitializeMyCommandItem()
        lastIndex += 1
        mapAdminSyntaxPosition += 1
        defaultValueItem.Index = lastIndex
        defaultValueItem.DisplayName = "password"
        defaultValueItem.Switch = "-p"
        defaultValueItem.SharedValuesGroupIndex = 53
        defaultValueItem.InputControlType = InputControlTypeEnum.TextBox
        defaultValueItem.IsPassword = True
        defaultValueItem.AutoQuote = True
        defaultValueItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        defaultValueItem.SyntaxPosition = mapAdminSyntaxPosition
        ReDim Preserve InitializeMapAdminBackupData.Item(lastIndex)
        InitializeMapAdminBackupData.Item(lastIndex) = defaultValueItem

        ' Steps past a position that no entry uses, so in the example the file name lands on 11
        ' rather than 10.
        mapAdminSyntaxPosition += 1
        '_______________________________________________________________________________________________________
        defaultValueItem = InitializeMyCommandItem()
        lastIndex += 1
        mapAdminSyntaxPosition += 1
        defaultValueItem.Index = lastIndex
        defaultValueItem.DisplayName = "file name"
        defaultValueItem.InputControlType = InputControlTypeEnum.TextBox
        ' A save-style dialog, unlike the folder-open dialog used for the make-link target.
        defaultValueItem.BrowseDialogType = BrowseDialogTypeStruct.FileSave
        ' Of the four entries, only the file name is required.
        defaultValueItem.IsRequired = True
        defaultValueItem.AutoQuote = True
        defaultValueItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        defaultValueItem.SyntaxPosition = mapAdminSyntaxPosition
        ReDim Preserve InitializeMapAdminBackupData.Item(lastIndex)
        InitializeMapAdminBackupData.Item(lastIndex) = defaultValueItem

        ' Four entries leave lastIndex at 3, so Count is 4.
        InitializeMapAdminBackupData.Count = lastIndex + 1

    End Function
End Module
