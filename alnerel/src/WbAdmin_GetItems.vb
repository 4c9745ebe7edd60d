''' <summary>
''' Builds the list of options offered for the wbadmin get items command: the backup version, the
''' storage location holding the backup, the machine name and a final Help entry. The steps match
''' InitializeWbAdminEnableBackupData: each entry is made with InitializeMyCommandItem, configured,
''' and appended to Item with ReDim Preserve, so indexes run from 0 to 3 in the order added. Syntax
''' positions continue upward from the shared Declarations.globalNextSyntaxPosition_ counter, which
''' is advanced by one per call.
''' </summary>
Module WbAdmin_GetItems


    Function InitializeWbAdminGetItemsData() As MyCommandItemCollection

        InitializeWbAdminGetItemsData.ExtractDataOfSelectedItemOnly = False
        InitializeWbAdminGetItemsData.IsEndOfBranch = True
        InitializeWbAdminGetItemsData.CurrentlySelectedItemIndex = -1

        Dim newItem As MyCommandItem
        Dim newCommandItemIndex As Integer = -1
        Dim newCommandSyntaxPosition As Integer
        ' With the shared counter at 20 on entry, it becomes 21, and the four entries here take
        ' positions 22 through 25.
        Declarations.globalNextSyntaxPosition_ = Declarations.globalNextSyntaxPosition_ + 1
        newCommandSyntaxPosition = Declarations.globalNextSyntaxPosition_

        newItem = InitializeMyCommandItem()


        newCommandItemIndex = newCommandItemIndex + 1
        newCommandSyntaxPosition = newCommandSyntaxPosition + 1

        newItem.Index = newCommandItemIndex
        newItem.DisplayName = "backup Version (mm/dd/yyyy-hh:mm)"
        newItem.Switch = "-version:"

        newItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
        ' Only the version entry is marked required; the target and machine entries keep the
        ' IsRequired value that InitializeMyCommandItem gives them.
        newItem.IsRequired = True

        newItem.AutoQuote = True
        newItem.ConcatenateTextValueToPrevText = True
        newItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_

        newItem.SyntaxPosition = newCommandSyntaxPosition

        ReDim Preserve InitializeWbAdminGetItemsData.Item(newCommandItemIndex)
        InitializeWbAdminGetItemsData.Item(newCommandItemIndex) = newItem

        newItem = InitializeMyCommandItem()


        newCommandItemIndex = newCommandItemIndex + 1
        newCommandSyntaxPosition = newCommandSyntaxPosition + 1

        newItem.Index = newCommandItemIndex
        newItem.DisplayName = "storage location containing backup  (volume /Network Share)"
        newItem.Switch = "-backuptarget:"

        newItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
        newItem.BrowseDialogType = Declarations.BrowseDialogTypeStruct.Folder

        newItem.AutoQuote = True
        newItem.ConcatenateTextValueToPrevText = True
        newItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_

        newItem.SyntaxPosition = newCommandSyntaxPosition

        ReDim Preserve InitializeWbAdminGetItemsData.Item(newCommandItemIndex)
        InitializeWbAdminGetItemsData.Item(newCommandItemIndex) = newItem

        newItem = InitializeMyCommandItem()


        newCommandItemIndex = newCommandItemIndex + 1
        newCommandSyntaxPosition = newCommandSyntaxPosition + 1

        newItem.Index = newCommandItemIndex
        newItem.DisplayName = "Name of Machine to get backup versions for "
        newItem.Switch = "-machine:"

        ' The dependency string refers to the -backuptarget: switch defined just above, so
        ' renaming that switch would leave this text naming a switch that no entry has.
        newItem.DependencyPolicies = "-backuptarget:^14~24"
        newItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
        newItem.BrowseDialogType = Declarations.BrowseDialogTypeStruct.Folder

        newItem.AutoQuote = True
        newItem.ConcatenateTextValueToPrevText = True
        newItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_

        newItem.SyntaxPosition = newCommandSyntaxPosition

        ReDim Preserve InitializeWbAdminGetItemsData.Item(newCommandItemIndex)
        InitializeWbAdminGetItemsData.Item(newCommandItemIndex) = newItem


        ' As in the enable-backup list, the help entry skips InitializeMyCommandItem, so every
        ' field not assigned below keeps the type's declared default.
        Dim helpItem As MyCommandItem
        'help
        newCommandItemIndex = newCommandItemIndex + 1
        newCommandSyntaxPosition = newCommandSyntaxPosition + 1

        helpItem.Index = newCommandItemIndex
        helpItem.DisplayName = "Help"
        helpItem.Switch = "-?"
        helpItem.ExecuteOnDBLClick = True
        helpItem.PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
        helpItem.IsHelpItem = True
        helpItem.SyntaxPosition = newCommandSyntaxPosition

        ReDim Preserve InitializeWbAdminGetItemsData.Item(newCommandItemIndex)
        InitializeWbAdminGetItemsData.Item(newCommandItemIndex) = helpItem

        ' Count is the last index plus one, here 4, and is set only after the final append so it
        ' matches the length of Item.
        InitializeWbAdminGetItemsData.Count = newCommandItemIndex + 1

    End Function

End Module
