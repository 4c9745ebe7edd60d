''' <summary>
''' Fills slot 29 of the shared MyCommandItem.SharedItems table with a required Media Name(s) text
''' item at syntax position 2, grouped by its own slot number, and returns that slot.
''' </summary>
Module _RSS_MediaName_Shared_Switch
    Public Function InitializeRSSMediaNameSharedSwitchData() As MyCommandItem
        ' Static, so the slot is written only on the first call; later calls return slot 29 as it
        ' then stands.
        Static DoOnce As Boolean = True
        Dim i As Integer = 29
        If DoOnce Then
            MyCommandItem.SharedItems.Item(i).Index = 0
            MyCommandItem.SharedItems.Item(i).DisplayName = "Media Name(s)"
            MyCommandItem.SharedItems.Item(i).SharedValuesGroupIndex = i
            MyCommandItem.SharedItems.Item(i).InputControlType = InputControlTypeEnum.TextBox
            MyCommandItem.SharedItems.Item(i).IsRequired = True
            MyCommandItem.SharedItems.Item(i).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyCommandItem.SharedItems.Item(i).SyntaxPosition = 2
            DoOnce = False
        End If
        InitializeRSSMediaNameSharedSwitchData = MyCommandItem.SharedItems.Item(i)
    End Function
End Module
