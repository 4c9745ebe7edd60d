''' <summary>
''' Builds the fields for the add action: the shared UserName@DomainName field, a Create User
''' checkbox, and a password text box. The password box's dependency string names the checkbox's
''' /createuser switch. Each field takes the next index and the next syntax position, and the array
''' grows by ReDim Preserve. Count is set once from the final index.
''' </summary>
Module Winpop_Add
    Public Function InitializeWinpopAddData() As myCommandItemCollection
        Dim itemTemp As myCommandItem
        With InitializeWinpopAddData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .currentlySelectedItemIndex = -1
            itemTemp = New myCommandItem
            Dim index As Integer
            index = -1
            Dim syntaxPosition As Integer
            ' Starting at 3 and incrementing before each field gives positions 4, 5 and 6, while
            ' index runs 0, 1 and 2.
            syntaxPosition = 3
            index = index + 1
            syntaxPosition = syntaxPosition + 1
            ReDim Preserve .Item(0 To index)
            ' The shared initializer sets syntax position 2 and display name UserName@DomainName;
            ' the next lines replace both for this list.
            .Item(index) = _Winpop_UserNameDomainName_Shared_Switch.InitializeUserNameDomainNameSharedSwitchData
            .Item(index).index = index
            .Item(index).displayName = "Domain Name | UserName@DomainName"
            .Item(index).syntaxPosition = syntaxPosition
            '################################################################
            itemTemp = InitializeMyCommandItem()
            index = index + 1
            syntaxPosition = syntaxPosition + 1
            itemTemp.index = index
            itemTemp.displayName = "Create User"
            itemTemp.switch = "/createuser"
            itemTemp.inputControlType = InputControlTypeEnum.CheckBox
            itemTemp.permanentBgColor = globalItemGroup_1_BackgroundColoR_
            itemTemp.syntaxPosition = syntaxPosition
            ReDim Preserve .Item(0 To index)
            .Item(index) = itemTemp
            '################################################################ 
            itemTemp = InitializeMyCommandItem()
            index = index + 1
            syntaxPosition = syntaxPosition + 1
            itemTemp.index = index
            itemTemp.displayName = "Password"
            ' The dependency string is kept verbatim; the ChangePwd password uses the same suffix
            ' but starts with the shared field's display name instead of a switch.
            itemTemp.dependencyPolicies = "/createuser^13~24"
            itemTemp.isPassword = True
            itemTemp.inputControlType = InputControlTypeEnum.TextBox ' 1 = myTextBox) '13 means TextBoxWithSharedPassword ,3 = menuItem, 2 = checkBox
            itemTemp.permanentBgColor = globalItemGroup_1_BackgroundColoR_
            itemTemp.syntaxPosition = syntaxPosition
            ReDim Preserve .Item(0 To index)
            .Item(index) = itemTemp
            ' The last index is 2, so Count is 3.
            .Count = index + 1
        End With
    End Function
End Module
