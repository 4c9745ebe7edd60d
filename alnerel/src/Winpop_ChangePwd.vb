''' <summary>
''' Builds the fields for the change-password action: the shared UserName@DomainName field followed
''' by a New Password text box. Both take sequential indices and syntax positions, and the array
''' grows by ReDim Preserve. Count is set once after both fields are placed.
''' </summary>
Module Winpop_ChangePwd
    Public Function InitializeWinpopChangePwdData() As myCommandItemCollection
        Dim itemTemp As myCommandItem
        With InitializeWinpopChangePwdData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .currentlySelectedItemIndex = -1
            itemTemp = New myCommandItem
            Dim index As Integer
            index = -1
            Dim syntaxPosition As Integer
            ' Incrementing before each field gives positions 4 and 5 and indices 0 and 1.
            syntaxPosition = 3
            index = index + 1
            syntaxPosition = syntaxPosition + 1
            ReDim Preserve .Item(0 To index)
            .Item(index) = _Winpop_UserNameDomainName_Shared_Switch.InitializeUserNameDomainNameSharedSwitchData
            .Item(index).index = index
            ' The display name is not overridden here, so it stays UserName@DomainName, the same
            ' text that opens the password's dependency string.
            .Item(index).syntaxPosition = syntaxPosition
            '################################################################  
            itemTemp = InitializeMyCommandItem()
            index = index + 1
            syntaxPosition = syntaxPosition + 1
            itemTemp.index = index
            itemTemp.displayName = "New Password"
            ' Unlike Add, which names the /createuser switch, this dependency names the shared
            ' field's display name.
            itemTemp.dependencyPolicies = "UserName@DomainName^13~24"
            itemTemp.isPassword = True
            itemTemp.inputControlType = InputControlTypeEnum.TextBox ' 1 = myTextBox) '13 means TextBoxWithSharedPassword ,3 = menuItem, 2 = checkBox
            itemTemp.permanentBgColor = globalItemGroup_1_BackgroundColoR_
            itemTemp.syntaxPosition = syntaxPosition
            ReDim Preserve .Item(0 To index)
            .Item(index) = itemTemp
            '################################################################
            .Count = index + 1
        End With
    End Function
End Module
