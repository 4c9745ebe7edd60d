''' <summary>
''' Fills slot 30 of the shared MyCommandItem.SharedItems table with a required Volume Name(s) text
''' item at syntax position 2, grouped by its own slot number, and returns that slot.
''' </summary>
Module _RSS_VolumeName_Shared_Switch
    Public Function InitializeRSSVolumeNameSharedSwitchData() As MyCommandItem
        ' Static, so the slot is written only on the first call; later calls return slot 30 as it
        ' then stands.
        Static DoOnce As Boolean = True
        Dim i As Integer = 30
        If DoOnce Then
            MyCommandItem.SharedItems.Item(i).Index = 0
            MyCommandItem.SharedItems.Item(i).DisplayName = "Volume Name(s)"
            MyCommandItem.SharedItems.Item(i).SharedValuesGroupIndex = i
            MyCommandItem.SharedItems.Item(i).InputControlType = InputControlTypeEnum.TextBox
            MyCommandItem.SharedItems.Item(i).IsRequired = True
            MyCommandItem.SharedItems.Item(i).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyCommandItem.SharedItems.Item(i).SyntaxPosition = 2
            DoOnce = False
        End If
        InitializeRSSVolumeNameSharedSwitchData = MyCommandItem.SharedItems.Item(i)
    End Function
End Module
