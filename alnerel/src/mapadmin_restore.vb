Imports System.Drawing

Module MapAdmin_Restore

#Region "Get Data"

    ''' <summary>
    ''' Builds the field list for the restore command: the same three connection fields as the other
    ''' builders, then a required file name.
    ''' </summary>
    Function InitializeMapAdminRestoreData() As MyCommandItemCollection
        Dim restoreSimpleMap As New MyCommandItemCollection
        With restoreSimpleMap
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
        ' Group indexes 54, 52 and 53 for computer, user and password match the other builders and
        ' must change together with them.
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
        ReDim Preserve restoreSimpleMap.Item(currentItemIndex)
        '''' Assign the new item to the array
        restoreSimpleMap.Item(currentItemIndex) = newItem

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
        ReDim Preserve restoreSimpleMap.Item(currentItemIndex)
        '''' Assign the new item to the array
        restoreSimpleMap.Item(currentItemIndex) = newItem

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
        ReDim Preserve restoreSimpleMap.Item(currentItemIndex)
        '''' Assign the new item to the array
        restoreSimpleMap.Item(currentItemIndex) = newItem

        ' This extra step leaves one syntax position unused before the file name. If the global
        ' counter is 20 after the increment above, the connection fields take 21, 22 and 23, and
        ' the file name takes 25.
        CurrentGeneralSyntaxBuilderCursorPosition += 1
        newItem = InitializeMyCommandItem()
        currentItemIndex += 1
        '''' This has to be incremented by one for each additional parameter used in a branching situation.
        '''' This is the key to generating multiple command syntaixes out of one index
        CurrentGeneralSyntaxBuilderCursorPosition += 1
        newItem.Index = currentItemIndex
        ' This item has no Switch, opens a file-open browse dialog instead of the users one, and
        ' uses colour group 1 rather than the connection fields' group 2.
        newItem.DisplayName = "file name"
        '''' Use InputControlBool if field is boolean, otherwise, use InputControlValue
        newItem.InputControlType = InputControlTypeEnum.TextBox
        newItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        newItem.IsRequired = True
        newItem.AutoQuote = True
        '''' set the permanentBGColor if every item in group has an item with the same permanent color scheme
        '''' verify permanentBGColor_ in MyCommandItem is respected.
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        '''' set this value for every item.  This is used to generate the syntax of a command.
        newItem.SyntaxPosition = CurrentGeneralSyntaxBuilderCursorPosition
        '''' Increment the length of the array
        ReDim Preserve restoreSimpleMap.Item(currentItemIndex)
        '''' Assign the new item to the array
        restoreSimpleMap.Item(currentItemIndex) = newItem
        ' Four items leave currentItemIndex at 3, so Count is 4. Count must stay equal to the
        ' number of slots filled.
        restoreSimpleMap.Count = currentItemIndex + 1
        Return restoreSimpleMap
    End Function
#End Region

End Module 'end MapAdmin_Restore
