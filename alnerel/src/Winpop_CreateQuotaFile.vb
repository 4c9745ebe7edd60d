''' <summary>
''' Builds the fields for the create-quota-file action: the shared UserName@DomainName field, then a
''' /user: text box whose text is joined to the previous token. Indices and syntax positions advance
''' together as the array grows by ReDim Preserve.
''' </summary>
Module Winpop_CreateQuotaFile
    Public Function InitializeWinpopCreateQuotaFileData() As myCommandItemCollection
        Dim itemTemp As myCommandItem
        With InitializeWinpopCreateQuotaFileData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .currentlySelectedItemIndex = -1
            itemTemp = New myCommandItem
            Dim index As Integer
            index = -1
            Dim syntaxPosition As Integer
            ' Starting at 2 gives positions 3 and 4, one lower than the Add and ChangePwd lists,
            ' which start at 3.
            syntaxPosition = 2
            index = index + 1
            syntaxPosition = syntaxPosition + 1
            ReDim Preserve .Item(0 To index)
            .Item(index) = _Winpop_UserNameDomainName_Shared_Switch.InitializeUserNameDomainNameSharedSwitchData
            .Item(index).index = index
            .Item(index).syntaxPosition = syntaxPosition
            '################################################################  
            itemTemp = InitializeMyCommandItem()
            index = index + 1
            syntaxPosition = syntaxPosition + 1
            itemTemp.index = index
            itemTemp.displayName = "User"
            itemTemp.switch = "/user:"
            itemTemp.inputControlType = InputControlTypeEnum.TextBox ' 1 = myTextBox) '13 means TextBoxWithSharedPassword ,3 = menuItem, 2 = checkBox
            ' With this flag the user text is concatenated to the preceding text.
            itemTemp.concatenateTextValueToPrevText = True
            itemTemp.permanentBgColor = globalItemGroup_1_BackgroundColoR_
            itemTemp.syntaxPosition = syntaxPosition
            ReDim Preserve .Item(0 To index)
            .Item(index) = itemTemp
            '################################################################
            .Count = index + 1
        End With
    End Function
End Module
