Imports System.Drawing

Module MapAdmin_DisplaySettings

#Region "Get Data"

    ''' <summary>
    ''' Builds only the three connection fields, with no gap step between them. If the global
    ''' counter is 5 after its increment, they take positions 6, 7 and 8.
    ''' </summary>
    Public Function InitializeMapAdminDisplaySettingsData() As MyCommandItemCollection
        Dim listDisplaySettings As New MyCommandItemCollection
        With listDisplaySettings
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
        ' Group indexes 54, 52 and 53 are the same numbers the other builders use for these
        ' fields, so a change must be made in all of them.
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
        ReDim Preserve listDisplaySettings.Item(currentItemIndex)
        '''' Assign the new item to the array
        listDisplaySettings.Item(currentItemIndex) = newItem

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

        ' Only the user field opens the users browse dialog.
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
        ReDim Preserve listDisplaySettings.Item(currentItemIndex)
        '''' Assign the new item to the array
        listDisplaySettings.Item(currentItemIndex) = newItem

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
        ReDim Preserve listDisplaySettings.Item(currentItemIndex)
        '''' Assign the new item to the array
        listDisplaySettings.Item(currentItemIndex) = newItem
        ' Three items leave currentItemIndex at 2, so Count is 3. Adding an item without updating
        ' this line leaves the item outside Count.
        listDisplaySettings.Count = currentItemIndex + 1
        Return listDisplaySettings
    End Function
#End Region

End Module
