Imports System.Drawing

Module MapAdmin_List

    ''' <summary>
    ''' Builds the field list for the list command: the connection fields, a required list-level
    ''' choice, and four user and group fields.
    ''' </summary>
    Public Function InitializeMapAdminListData() As MyCommandItemCollection
        Dim listSimpleMap As New MyCommandItemCollection
        With listSimpleMap
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' Minus one matches no item, since item indexes here start at zero.
            .CurrentlySelectedItemIndex = -1
        End With
        Dim newItem As New MyCommandItem
        Dim currentItemIndex As Integer = -1
        '''' Increment the syntax position counter by 1
        globalNextSyntaxPosition_ += 1
        '''' The current position is then set to the value of globalNextSyntaxPosition_ (this is important if there is some sort of branching with the command syntax)
        Dim CurrentGeneralSyntaxBuilderCursorPosition As Integer = globalNextSyntaxPosition_
        '''' Use this line for subsequent items
        newItem = InitializeMyCommandItem()
        currentItemIndex += 1
        '''' This has to be incremented by one for each additional parameter used in a branching situation.
        '''' This is the key to generating multiple command syntaixes out of one index
        CurrentGeneralSyntaxBuilderCursorPosition += 1
        newItem.Index = currentItemIndex
        ' Group indexes 54, 52 and 53 match the other builders for computer, user and password.
        newItem.DisplayName = "computer"
        '''' Make this a shared titleGroup value only if values shared.
        '''' If values not shared, do not enable the UseValuesFromGroup property
        newItem.SharedValuesGroupIndex = 54

        '''' Use InputControlBool if field is boolean, otherwise, use InputControlValue
        newItem.InputControlType = InputControlTypeEnum.TextBox
        '''' Do not place a dash before the value of this parameter
        newItem.AutoQuote = True
        '''' set the permanentBGColor if every item in group has an item with the same permanent color scheme
        '''' verify permanentBGColor_ in MyCommandItem is respected.
        newItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_

        '''' set this value for every item.  This is used to generate the syntax of a command.
        newItem.SyntaxPosition = CurrentGeneralSyntaxBuilderCursorPosition
        '''' Increment the length of the array
        ReDim Preserve listSimpleMap.Item(currentItemIndex)
        '''' Assign the new item to the array
        listSimpleMap.Item(currentItemIndex) = newItem

        newItem = InitializeMyCommandItem()
        currentItemIndex += 1
        '''' This has to be incremented by one for each additional parameter used in a branching situation.
        '''' This is the key to generating multiple command syntaixes out of one index
        CurrentGeneralSyntaxBuilderCursorPosition += 1
        newItem.Index = currentItemIndex
        newItem.DisplayName = "user"
        newItem.Switch = "-u"
        '''' Make this a shared titleGroup value only if values shared.
        '''' If values not shared, do not enable the UseValuesFromGroup property
        newItem.SharedValuesGroupIndex = 52

        newItem.BrowseDialogType = BrowseDialogTypeStruct.Users
        '''' Use InputControlBool if field is boolean, otherwise, use InputControlValue
        newItem.InputControlType = InputControlTypeEnum.TextBox
        '''' Do not place a dash before the value of this parameter
        newItem.AutoQuote = True
        '''' set the permanentBGColor if every item in group has an item with the same permanent color scheme
        '''' verify permanentBGColor_ in MyCommandItem is respected.
        newItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_

        '''' set this value for every item.  This is used to generate the syntax of a command.
        newItem.SyntaxPosition = CurrentGeneralSyntaxBuilderCursorPosition
        '''' Increment the length of the array
        ReDim Preserve listSimpleMap.Item(currentItemIndex)
        '''' Assign the new item to the array
        listSimpleMap.Item(currentItemIndex) = newItem

        newItem = InitializeMyCommandItem()
        currentItemIndex += 1
        '''' This has to be incremented by one for each additional parameter used in a branching situation.
        '''' This is the key to generating multiple command syntaixes out of one index
        CurrentGeneralSyntaxBuilderCursorPosition += 1
        newItem.Index = currentItemIndex
        newItem.DisplayName = "password"
        newItem.Switch = "-p"
        '''' Make this a shared titleGroup value only if values shared.
        '''' If values not shared, do not enable the UseValuesFromGroup property
        newItem.SharedValuesGroupIndex = 53

        '''' Use InputControlBool if field is boolean, otherwise, use InputControlValue
        newItem.InputControlType = InputControlTypeEnum.TextBox
        ' Only the password field sets IsPassword.
        newItem.IsPassword = True
        '''' Do not place a dash before the value of this parameter
        newItem.AutoQuote = True
        '''' set the permanentBGColor if every item in group has an item with the same permanent color scheme
        '''' verify permanentBGColor_ in MyCommandItem is respected.
        newItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_

        '''' set this value for every item.  This is used to generate the syntax of a command.
        newItem.SyntaxPosition = CurrentGeneralSyntaxBuilderCursorPosition
        '''' Increment the length of the array
        ReDim Preserve listSimpleMap.Item(currentItemIndex)
        '''' Assign the new item to the array
        listSimpleMap.Item(currentItemIndex) = newItem

        ' This extra step leaves one syntax position unused before the list level. If the global
        ' counter is 30 after its increment, the connection fields take 31 to 33, List level takes
        ' 35 and the four mapping fields take 36 to 39.
        CurrentGeneralSyntaxBuilderCursorPosition += 1
        newItem = InitializeMyCommandItem()
        currentItemIndex += 1
        '''' This has to be incremented by one for each additional parameter used in a branching situation.
        '''' This is the key to generating multiple command syntaixes out of one index
        CurrentGeneralSyntaxBuilderCursorPosition += 1
        newItem.Index = currentItemIndex
        ' No Switch is set on this item. Each of its combo values begins with a dash, as a switch
        ' does.
        newItem.DisplayName = "List level"
        '''' Use InputControlBool if field is boolean, otherwise, use InputControlValue
        newItem.InputControlType = InputControlTypeEnum.ComboBox
        newItem.IsRequired = True
        '''' Do not place a dash before the value of this parameter
        newItem.AutoQuote = True

        Dim inFirstorDefaultItem As Boolean = True
        Dim showBlankLine As Boolean = True
        ' This first call passes True for both flags and its result is dropped. It runs before the
        ' entries are added, and each entry then takes its index from a later call.
        IncrementComboIndex(inFirstorDefaultItem, showBlankLine)
        ' The arguments are the list, the shown text, the value and an index. The index comes from
        ' IncrementComboIndex(False, False), called once per line in the order written, so
        ' reordering these lines changes which index each entry gets.
        SetComboBoxData(newItem.ComboBoxItems, "List both simple and advanced mappings for users and groups", "-all", IncrementComboIndex(False, False))
        SetComboBoxData(newItem.ComboBoxItems, "List all simple mapped users and groups", "-simple", IncrementComboIndex(False, False))
        SetComboBoxData(newItem.ComboBoxItems, " List all advanced mapped users and groups", "-advanced", IncrementComboIndex(False, False))
        '''' Allow the color of the text displayed in the value box to equal the color of it's associated switch
        newItem.ForceTextValueColorToSwitchColor = True
        '''' set the permanentBGColor if every item in group has an item with the same permanent color scheme
        '''' verify permanentBGColor_ in MyCommandItem is respected.
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        '''' set this value for every item.  This is used to generate the syntax of a command.
        newItem.SyntaxPosition = CurrentGeneralSyntaxBuilderCursorPosition
        '''' Increment the length of the array
        ReDim Preserve listSimpleMap.Item(currentItemIndex)
        '''' Assign the new item to the array
        listSimpleMap.Item(currentItemIndex) = newItem

        newItem = InitializeMyCommandItem()
        currentItemIndex += 1
        '''' This has to be incremented by one for each additional parameter used in a branching situation.
        '''' This is the key to generating multiple command syntaixes out of one index
        CurrentGeneralSyntaxBuilderCursorPosition += 1
        newItem.Index = currentItemIndex
        newItem.DisplayName = "Windows User"
        newItem.Switch = "-wu"
        ' Unlike the delete builder, each of the four mapping fields here names all three of the
        ' others. Renaming any of "-wu", "-uu", "-wg" or "-ug" means editing three policy strings.
        newItem.DependencyPolicies = "-uu^14~0,-wg^14~0,-ug^14~0"

        '''' Use InputControlBool if field is boolean, otherwise, use InputControlValue
        newItem.InputControlType = InputControlTypeEnum.TextBox
        '''' Do not place a dash before the value of this parameter
        newItem.AutoQuote = True
        newItem.IsRequired = True
        '''' set the permanentBGColor if every item in group has an item with the same permanent color scheme
        '''' verify permanentBGColor_ in MyCommandItem is respected.
        newItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_

        '''' set this value for every item.  This is used to generate the syntax of a command.
        newItem.SyntaxPosition = CurrentGeneralSyntaxBuilderCursorPosition
        '''' Increment the length of the array
        ReDim Preserve listSimpleMap.Item(currentItemIndex)
        '''' Assign the new item to the array
        listSimpleMap.Item(currentItemIndex) = newItem

        newItem = InitializeMyCommandItem()
        currentItemIndex += 1
        '''' This has to be incremented by one for each additional parameter used in a branching situation.
        '''' This is the key to generating multiple command syntaixes out of one index
        CurrentGeneralSyntaxBuilderCursorPosition += 1
        newItem.Index = currentItemIndex
        newItem.DisplayName = "unix User"
        newItem.Switch = "-uu"
        ' Names the other three mapping switches, matching the Windows User policy above.
        newItem.DependencyPolicies = "-wu^14~0,-wg^14~0,-ug^14~0"

        '''' Use InputControlBool if field is boolean, otherwise, use InputControlValue
        newItem.InputControlType = InputControlTypeEnum.TextBox
        '''' Do not place a dash before the value of this parameter
        newItem.AutoQuote = True
        newItem.IsRequired = True
        '''' set the permanentBGColor if every item in group has an item with the same permanent color scheme
        '''' verify permanentBGColor_ in MyCommandItem is respected.
        newItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_

        '''' set this value for every item.  This is used to generate the syntax of a command.
        newItem.SyntaxPosition = CurrentGeneralSyntaxBuilderCursorPosition
        '''' Increment the length of the array
        ReDim Preserve listSimpleMap.Item(currentItemIndex)
        '''' Assign the new item to the array
        listSimpleMap.Item(currentItemIndex) = newItem

        newItem = InitializeMyCommandItem()
        currentItemIndex += 1
        '''' This has to be incremented by one for each additional parameter used in a branching situation.
        '''' This is the key to generating multiple command syntaixes out of one index
        CurrentGeneralSyntaxBuilderCursorPosition += 1
        newItem.Index = currentItemIndex
        newItem.DisplayName = "Windows group"
        newItem.Switch = "-wg"
        ' Same three-way pattern, seen from the Windows group field.
        newItem.DependencyPolicies = "-uu^14~0,-wu^14~0,-ug^14~0"

        '''' Use InputControlBool if field is boolean, otherwise, use InputControlValue
        newItem.InputControlType = InputControlTypeEnum.TextBox
        '''' Do not place a dash before the value of this parameter
        newItem.AutoQuote = True
        newItem.IsRequired = True
        '''' set the permanentBGColor if every item in group has an item with the same permanent color scheme
        '''' verify permanentBGColor_ in MyCommandItem is respected.
        newItem.PermanentBgColor = globalItemGroup_5_BackgroundColoR_

        '''' set this value for every item.  This is used to generate the syntax of a command.
        newItem.SyntaxPosition = CurrentGeneralSyntaxBuilderCursorPosition
        '''' Increment the length of the array
        ReDim Preserve listSimpleMap.Item(currentItemIndex)
        '''' Assign the new item to the array
        listSimpleMap.Item(currentItemIndex) = newItem

        newItem = InitializeMyCommandItem()
        currentItemIndex += 1
        '''' This has to be incremented by one for each additional parameter used in a branching situation.
        '''' This is the key to generating multiple command syntaixes out of one index
        CurrentGeneralSyntaxBuilderCursorPosition += 1
        newItem.Index = currentItemIndex
        newItem.DisplayName = "unix group"
        newItem.Switch = "-ug"
        ' Same three-way pattern, seen from the unix group field.
        newItem.DependencyPolicies = "-uu^14~0,-wg^14~0,-wu^14~0"

        '''' Use InputControlBool if field is boolean, otherwise, use InputControlValue
        newItem.InputControlType = InputControlTypeEnum.TextBox
        '''' Do not place a dash before the value of this parameter
        newItem.AutoQuote = True
        newItem.IsRequired = True
        '''' set the permanentBGColor if every item in group has an item with the same permanent color scheme
        '''' verify permanentBGColor_ in MyCommandItem is respected.
        newItem.PermanentBgColor = globalItemGroup_5_BackgroundColoR_

        '''' set this value for every item.  This is used to generate the syntax of a command.
        newItem.SyntaxPosition = CurrentGeneralSyntaxBuilderCursorPosition
        '''' Increment the length of the array
        ReDim Preserve listSimpleMap.Item(currentItemIndex)
        '''' Assign the new item to the array
        listSimpleMap.Item(currentItemIndex) = newItem
        ' Eight items leave currentItemIndex at 7, so Count is 8. Count must stay equal to the
        ' number of slots filled.
        listSimpleMap.Count = currentItemIndex + 1
        Return listSimpleMap
    End Function

End Module
