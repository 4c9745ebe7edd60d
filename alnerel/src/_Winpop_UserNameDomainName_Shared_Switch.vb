''' <summary>
''' Returns the shared UserName@DomainName field held at slot 34 of myCommandItem.sharedItems,
''' filling that slot only on the first call.
''' </summary>
Module _Winpop_UserNameDomainName_Shared_Switch
#Region "InitializeUserNameDomainNameSharedSwitchData function"
    Public Function InitializeUserNameDomainNameSharedSwitchData() As myCommandItem
        ' A Static local keeps its value across calls, so later calls skip the assignments and
        ' just return slot 34.
        Static notAlreadyInitialized As Boolean = True
        Dim index As Integer
        index = 34
        If notAlreadyInitialized Then
            With myCommandItem.sharedItems
                .Item(index).index = 0
                .Item(index).displayName = "UserName@DomainName"
                ' The group index is the slot number itself, 34.
                .Item(index).sharedValuesGroupIndex = index
                .Item(index).inputControlType = InputControlTypeEnum.TextBox ' 1 = myTextBox) '13 means TextBoxWithSharedPassword ,3 = menuItem, 2 = checkBox
                .Item(index).isRequired = True
                .Item(index).permanentBgColor = globalItemGroup_2_BackgroundColoR_
                .Item(index).syntaxPosition = 2
                notAlreadyInitialized = False
            End With
        End If
        InitializeUserNameDomainNameSharedSwitchData = myCommandItem.sharedItems.Item(index)
    End Function
#End Region
End Module
