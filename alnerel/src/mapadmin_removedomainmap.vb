Imports System.Drawing

Module MapAdmin_RemoveDomainMap

#Region "Get Data"

    ''' <summary>
    ''' Builds the field list for removing domain maps: the connection fields, then Windows and NIS
    ''' domain fields that compete with a check box for removing all simple maps.
    ''' </summary>
    Public Function InitializeMapAdminRemoveDomainMapData() As MyCommandItemCollection
        Dim removeSimpleDomainMap As New MyCommandItemCollection
        With removeSimpleDomainMap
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
        ReDim Preserve removeSimpleDomainMap.Item(currentItemIndex)
        '''' Assign the new item to the array
        removeSimpleDomainMap.Item(currentItemIndex) = newItem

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
        ReDim Preserve removeSimpleDomainMap.Item(currentItemIndex)
        '''' Assign the new item to the array
        removeSimpleDomainMap.Item(currentItemIndex) = newItem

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
        ReDim Preserve removeSimpleDomainMap.Item(currentItemIndex)
        '''' Assign the new item to the array
        removeSimpleDomainMap.Item(currentItemIndex) = newItem

        ' This extra step leaves one syntax position unused before the domain fields. If the
        ' global counter is 40 after its increment, the connection fields take 41 to 43, "-d"
        ' takes 45, "-y" takes 46 and "-all" takes 47.
        CurrentGeneralSyntaxBuilderCursorPosition += 1
        newItem = InitializeMyCommandItem()
        currentItemIndex += 1
        '''' This has to be incremented by one for each additional parameter used in a branching situation.
        '''' This is the key to generating multiple command syntaixes out of one index
        CurrentGeneralSyntaxBuilderCursorPosition += 1
        newItem.Index = currentItemIndex
        newItem.DisplayName = "Windows Domain"
        newItem.Switch = "-d"
        ' "-d" and "-y" each name "-all" in both their policy and their exclusive list, and "-all"
        ' names both of them back. Renaming any of the three switches means editing all of these
        ' strings.
        newItem.DependencyPolicies = "-all^14~0"
        ' ExclusiveList writes each switch followed by a dash. One switch gives "-all-", and two
        ' give "-y-d-", where the dashes are shared.
        newItem.ExclusiveList = "-all-"

        '''' Use InputControlBool if field is boolean, otherwise, use InputControlValue
        newItem.InputControlType = InputControlTypeEnum.TextBox
        '''' Do not place a dash before the value of this parameter
        newItem.AutoQuote = True
        newItem.IsRequired = True
        '''' set the permanentBGColor if every item in group has an item with the same permanent color scheme
        '''' verify permanentBGColor_ in MyCommandItem is respected.
        newItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_

        '''' set this value for every item.  This is used to generate the syntax of a command.
        newItem.SyntaxPosition = CurrentGeneralSyntaxBuilderCursorPosition
        '''' Increment the length of the array
        ReDim Preserve removeSimpleDomainMap.Item(currentItemIndex)
        '''' Assign the new item to the array
        removeSimpleDomainMap.Item(currentItemIndex) = newItem

        newItem = InitializeMyCommandItem()
        currentItemIndex += 1
        '''' This has to be incremented by one for each additional parameter used in a branching situation.
        '''' This is the key to generating multiple command syntaixes out of one index
        CurrentGeneralSyntaxBuilderCursorPosition += 1
        newItem.Index = currentItemIndex
        newItem.DisplayName = "NIS domain"
        newItem.Switch = "-y"
        ' Same links to "-all" as the Windows Domain field.
        newItem.DependencyPolicies = "-all^14~0"
        newItem.ExclusiveList = "-all-"

        '''' Use InputControlBool if field is boolean, otherwise, use InputControlValue
        newItem.InputControlType = InputControlTypeEnum.TextBox
        '''' Do not place a dash before the value of this parameter
        newItem.AutoQuote = True
        newItem.IsRequired = True
        '''' set the permanentBGColor if every item in group has an item with the same permanent color scheme
        '''' verify permanentBGColor_ in MyCommandItem is respected.
        newItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_

        '''' set this value for every item.  This is used to generate the syntax of a command.
        newItem.SyntaxPosition = CurrentGeneralSyntaxBuilderCursorPosition
        '''' Increment the length of the array
        ReDim Preserve removeSimpleDomainMap.Item(currentItemIndex)
        '''' Assign the new item to the array
        removeSimpleDomainMap.Item(currentItemIndex) = newItem

        newItem = InitializeMyCommandItem()
        currentItemIndex += 1
        '''' This has to be incremented by one for each additional parameter used in a branching situation.
        '''' This is the key to generating multiple command syntaixes out of one index
        CurrentGeneralSyntaxBuilderCursorPosition += 1
        newItem.Index = currentItemIndex
        newItem.DisplayName = "remove all simple maps between Windows and NIS domains"
        newItem.Switch = "-all"
        newItem.DependencyPolicies = "-d^14~0,-y^14~0"
        ' Lists both domain switches in the same dash-joined form used by the domain fields.
        newItem.ExclusiveList = "-y-d-"
        '''' Use InputControlBool if field is boolean, otherwise, use InputControlValue
        newItem.InputControlType = InputControlTypeEnum.CheckBox
        newItem.IsRequired = True
        '''' set the permanentBGColor if every item in group has an item with the same permanent color scheme
        '''' verify permanentBGColor_ in MyCommandItem is respected.
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        '''' set this value for every item.  This is used to generate the syntax of a command.
        newItem.SyntaxPosition = CurrentGeneralSyntaxBuilderCursorPosition
        '''' Increment the length of the array
        ReDim Preserve removeSimpleDomainMap.Item(currentItemIndex)
        '''' Assign the new item to the array
        removeSimpleDomainMap.Item(currentItemIndex) = newItem
        ' Six items leave currentItemIndex at 5, so Count is 6. Count must stay equal to the
        ' number of slots filled.
        removeSimpleDomainMap.Count = currentItemIndex + 1
        Return removeSimpleDomainMap
    End Function
#End Region

End Module
