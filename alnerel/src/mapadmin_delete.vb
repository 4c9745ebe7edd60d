Imports System.Drawing

Module MapAdmin_Delete

#Region "Get Data"

    ''' <summary>
    ''' Builds the field list for the delete command: computer, user and password, then a
    ''' Windows/unix user pair and a Windows/unix group pair. Each call moves the shared
    ''' globalNextSyntaxPosition_ forward by one, so the positions handed out depend on how many
    ''' builders ran before this one.
    ''' </summary>
    Public Function InitializeMapAdminDeleteData() As MyCommandItemCollection
        Dim deleteSimpleMap As New MyCommandItemCollection
        With deleteSimpleMap
            ' These three settings are made identically in every builder of this family, before
            ' any item is added.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' Minus one matches no item, since item indexes here start at zero.
            .CurrentlySelectedItemIndex = -1
        End With
        Dim newItem As New MyCommandItem
        ' Starts below zero so that the first increment gives index 0, which is also the first
        ' array slot.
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
        ' Index is kept equal to the item's array slot, because both come from currentItemIndex.
        newItem.Index = currentItemIndex
        ' Computer, user and password use group indexes 54, 52 and 53 in every builder shown here.
        ' A change to one of these numbers has to be made in all of them, or the fields stop
        ' sharing a group.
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
        ReDim Preserve deleteSimpleMap.Item(currentItemIndex)
        '''' Assign the new item to the array
        deleteSimpleMap.Item(currentItemIndex) = newItem

        newItem = InitializeMyCommandItem()
        currentItemIndex += 1
        '''' This has to be incremented by one for each additional parameter used in a branching situation.
        '''' This is the key to generating multiple command syntaixes out of one index
        CurrentGeneralSyntaxBuilderCursorPosition += 1
        newItem.Index = currentItemIndex
        newItem.DisplayName = "user"
        ' Of the connection fields, only the user field opens the users browse dialog.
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
        ReDim Preserve deleteSimpleMap.Item(currentItemIndex)
        '''' Assign the new item to the array
        deleteSimpleMap.Item(currentItemIndex) = newItem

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
        ' Only the password field sets IsPassword. Its value still goes through the same text
        ' field as the others.
        newItem.IsPassword = True
        '''' Do not place a dash before the value of this parameter
        newItem.AutoQuote = True
        '''' set the permanentBGColor if every item in group has an item with the same permanent color scheme
        '''' verify permanentBGColor_ in MyCommandItem is respected.
        newItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_

        '''' set this value for every item.  This is used to generate the syntax of a command.
        newItem.SyntaxPosition = CurrentGeneralSyntaxBuilderCursorPosition
        '''' Increment the length of the array
        ReDim Preserve deleteSimpleMap.Item(currentItemIndex)
        '''' Assign the new item to the array
        deleteSimpleMap.Item(currentItemIndex) = newItem

        ' This extra step leaves one syntax position unused between the connection fields and the
        ' mapping fields. If globalNextSyntaxPosition_ is 10 after the increment above, computer,
        ' user and password take 11, 12 and 13, and Windows User takes 15.
        CurrentGeneralSyntaxBuilderCursorPosition += 1
        newItem = InitializeMyCommandItem()
        currentItemIndex += 1
        '''' This has to be incremented by one for each additional parameter used in a branching situation.
        '''' This is the key to generating multiple command syntaixes out of one index
        CurrentGeneralSyntaxBuilderCursorPosition += 1
        newItem.Index = currentItemIndex
        ' Colour group 4 marks the user pair and group 5 the group pair, so both fields of one
        ' mapping show in the same colour.
        newItem.DisplayName = "Windows User"
        newItem.Switch = "-wu"
        ' Each policy entry names another item by its Switch text. Renaming "-wu" or "-uu"
        ' therefore also means editing the partner's policy string. In this builder the two user
        ' fields name only each other.
        newItem.DependencyPolicies = "-uu^14~0"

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
        ReDim Preserve deleteSimpleMap.Item(currentItemIndex)
        '''' Assign the new item to the array
        deleteSimpleMap.Item(currentItemIndex) = newItem

        newItem = InitializeMyCommandItem()
        currentItemIndex += 1
        '''' This has to be incremented by one for each additional parameter used in a branching situation.
        '''' This is the key to generating multiple command syntaixes out of one index
        CurrentGeneralSyntaxBuilderCursorPosition += 1
        newItem.Index = currentItemIndex
        newItem.DisplayName = "unix User"
        newItem.Switch = "-uu"
        ' Mirror of the Windows User policy; the pair must name each other.
        newItem.DependencyPolicies = "-wu^14~0"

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
        ReDim Preserve deleteSimpleMap.Item(currentItemIndex)
        '''' Assign the new item to the array
        deleteSimpleMap.Item(currentItemIndex) = newItem

        newItem = InitializeMyCommandItem()
        currentItemIndex += 1
        '''' This has to be incremented by one for each additional parameter used in a branching situation.
        '''' This is the key to generating multiple command syntaixes out of one index
        CurrentGeneralSyntaxBuilderCursorPosition += 1
        newItem.Index = currentItemIndex
        newItem.DisplayName = "Windows group"
        newItem.Switch = "-wg"
        ' The group pair repeats the user pattern: each of "-wg" and "-ug" names only the other.
        newItem.DependencyPolicies = "-ug^14~0"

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
        ReDim Preserve deleteSimpleMap.Item(currentItemIndex)
        '''' Assign the new item to the array
        deleteSimpleMap.Item(currentItemIndex) = newItem

        newItem = InitializeMyCommandItem()
        currentItemIndex += 1
        '''' This has to be incremented by one for each additional parameter used in a branching situation.
        '''' This is the key to generating multiple command syntaixes out of one index
        CurrentGeneralSyntaxBuilderCursorPosition += 1
        newItem.Index = currentItemIndex
        newItem.DisplayName = "unix group"
        newItem.Switch = "-ug"
        newItem.DependencyPolicies = "-wg^14~0"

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
        ReDim Preserve deleteSimpleMap.Item(currentItemIndex)
        '''' Assign the new item to the array
        deleteSimpleMap.Item(currentItemIndex) = newItem

        ' Count has to match the slots filled, and nothing else keeps the two in step. Seven items
        ' leave currentItemIndex at 6, so Count is 7.
        deleteSimpleMap.Count = currentItemIndex + 1
        ' A new collection is returned on each call, but globalNextSyntaxPosition_ stays advanced
        ' afterwards.
        Return deleteSimpleMap
    End Function
#End Region

End Module
