Module MakeLink

    ''' <summary>
    ''' Leaf node for link creation: a link-type choice, the link name, the target and a help
    ''' switch. Every item is read, not only the selected one.
    ''' </summary>
    Function InitializeMakeLinkData() As MyCommandItemCollection
        InitializeMakeLinkData.ExtractDataOfSelectedItemOnly = False
        InitializeMakeLinkData.IsEndOfBranch = True 'since this is it at the lowest subfeature level. There's no more selectable options beyond this node
        InitializeMakeLinkData.CurrentlySelectedItemIndex = -1

        Dim defaultValueItem As New MyCommandItem
        Dim lastIndex As Integer = -1
        ' The shared counter advances by one only. The positions below are counted on a local copy
        ' and are not written back. With the counter at 5 before this call, the items get 7, 8 and
        ' 9, and help gets 10.
        globalNextSyntaxPosition_ += 1
        Dim makeLinkSyntaxPosition As Integer = globalNextSyntaxPosition_
        '_______________________________________________________________________________________________________
        defaultValueItem = InitializeMyCommandItem()
        lastIndex += 1
        makeLinkSyntaxPosition += 1
        defaultValueItem.Index = lastIndex
        defaultValueItem.DisplayName = "creation"
        ' Not marked required, so the link type may be left unset.
        defaultValueItem.InputControlType = InputControlTypeEnum.ComboBox
        ' This must come before the first SetComboBoxData so these three options are numbered from
        ' the counter's start instead of continuing an earlier combo's count.
        IncrementComboIndex(True, True) 'reset combo box item's index count
        ' Each option carries its own switch, so this item sets no Switch of its own.
        SetComboBoxData(defaultValueItem.ComboBoxItems, "Create a directory symbolic link", "/d", IncrementComboIndex(False, False))
        SetComboBoxData(defaultValueItem.ComboBoxItems, "Create a hard link instead of a symbolic link", "/h", IncrementComboIndex(False, False))
        SetComboBoxData(defaultValueItem.ComboBoxItems, "Create a Directory Junction", "/j", IncrementComboIndex(False, False))
        defaultValueItem.ForceTextValueColorToSwitchColor = True 'when a value is not selected then this will allow value text color to be same as switch text color
        defaultValueItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ 'this will stay the same regardless if item is selected or not. When item is selected, the arrow points to the right will change color but the main background color will stay the same
        defaultValueItem.SyntaxPosition = makeLinkSyntaxPosition
        ReDim Preserve InitializeMakeLinkData.Item(lastIndex)
        InitializeMakeLinkData.Item(lastIndex) = defaultValueItem
        '_______________________________________________________________________________________________________
        defaultValueItem = InitializeMyCommandItem()
        lastIndex += 1
        makeLinkSyntaxPosition += 1
        defaultValueItem.Index = lastIndex
        ' Name and target have no switch and are placed by SyntaxPosition alone, so their order
        ' here is their order in the command.
        defaultValueItem.DisplayName = "symbolic link name"
        defaultValueItem.InputControlType = InputControlTypeEnum.TextBox
        defaultValueItem.IsRequired = True
        defaultValueItem.AutoQuote = True
        defaultValueItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ 'this will stay the same regardless if item is selected or not. When item is selected, the arrow points to the right will change color but the main background color will stay the same
        defaultValueItem.SyntaxPosition = makeLinkSyntaxPosition
        ReDim Preserve InitializeMakeLinkData.Item(lastIndex)
        InitializeMakeLinkData.Item(lastIndex) = defaultValueItem
        '_______________________________________________________________________________________________________
        defaultValueItem = InitializeMyCommandItem()
        lastIndex += 1
        makeLinkSyntaxPosition += 1
        defaultValueItem.Index = lastIndex
        defaultValueItem.DisplayName = "symbolic link target"
        defaultValueItem.InputControlType = InputControlTypeEnum.TextBox
        defaultValueItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen_Folder
        defaultValueItem.IsRequired = True
        defaultValueItem.AutoQuote = True
        defaultValueItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ 'this will stay the same regardless if item is selected or not. When item is selected, the arrow points to the right will change color but the main background color will stay the same
        defaultValueItem.SyntaxPosition = makeLinkSyntaxPosition
        ReDim Preserve InitializeMakeLinkData.Item(lastIndex)
        InitializeMakeLinkData.Item(lastIndex) = defaultValueItem

        Dim helpItem As New MyCommandItem
        lastIndex += 1
        makeLinkSyntaxPosition += 1
        helpItem.Index = lastIndex
        helpItem.DisplayName = "Help"
        helpItem.Switch = "/?"
        ' Help is flagged so a double-click runs it directly. Its "/?" switch takes no value.
        helpItem.ExecuteOnDBLClick = True
        helpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        helpItem.IsHelpItem = True
        helpItem.SyntaxPosition = makeLinkSyntaxPosition
        ReDim Preserve InitializeMakeLinkData.Item(lastIndex)
        InitializeMakeLinkData.Item(lastIndex) = helpItem

        InitializeMakeLinkData.Count = lastIndex + 1

    End Function
End Module
