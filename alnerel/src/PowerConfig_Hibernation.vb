Module PowerConfig_Hibernation

    ''' <summary>
    ''' Arguments for the hibernation command: a single required On/Off combo at syntax position 3.
    ''' </summary>
    Public Function InitializePowerConfigHibernationData() As MyCommandItemCollection
        ' Create an instance of the MyCommandItemCollection object
        Dim myCommandItemCollectionItem As MyCommandItemCollection
        ' Create an array of intiailized MyCommandItem objects
        myCommandItemCollectionItem.ExtractDataOfSelectedItemOnly = False
        myCommandItemCollectionItem.IsEndOfBranch = True
        myCommandItemCollectionItem.CurrentlySelectedItemIndex = -1
        Dim myCommandItemItem As MyCommandItem
        Dim intMainItemIndex As Integer = -1
        ' Raised to 3 before the only item is added.
        Dim intMainItemSyntaxPosition As Integer = 2
        ' create contents for selected object current item, in the order of appearance.
        myCommandItemItem = InitializeMyCommandItem()
        intMainItemIndex += 1
        intMainItemSyntaxPosition += 1
        With myCommandItemItem
            .Index = intMainItemIndex
            .DisplayName = "On/Off"
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Same onOffCombO_ list that the global power flag On/Off item uses.
            .ComboBoxItems = onOffCombO_
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = intMainItemSyntaxPosition
            ' Complete .Item() with those variables here.
            ReDim Preserve myCommandItemCollectionItem.Item(intMainItemIndex)
            myCommandItemCollectionItem.Item(intMainItemIndex) = myCommandItemItem
        End With

        ' One item, last index 0, so Count is 1.
        myCommandItemCollectionItem.Count = intMainItemIndex + 1 ' set # of myCommandItems
        ' return myCommandItemCollection to calling function
        Return myCommandItemCollectionItem
    End Function

End Module
