''' <summary>
''' Sets up slot 37 of the shared item table as a required GUID text field at syntax position 3 and
''' returns that slot, filling it only on the first call.
''' </summary>
Module _PowerConfig_GUID_Shared_Switch
    Function InitializePowerConfigGUIDSharedSwitchData() As MyCommandItem
        Const ITEM_INDEX = 37
        ' Static keeps DoOnce across calls, so later calls skip setup and return the slot as it
        ' then stands.
        Static DoOnce As Boolean = True
        If DoOnce Then
            MyCommandItem.SharedItems.Item(ITEM_INDEX).Index = 0
            MyCommandItem.SharedItems.Item(ITEM_INDEX).DisplayName = "GUID"
            MyCommandItem.SharedItems.Item(ITEM_INDEX).SharedValuesGroupIndex = ITEM_INDEX
            MyCommandItem.SharedItems.Item(ITEM_INDEX).InputControlType = InputControlTypeEnum.TextBox
            MyCommandItem.SharedItems.Item(ITEM_INDEX).IsRequired = True
            MyCommandItem.SharedItems.Item(ITEM_INDEX).PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            MyCommandItem.SharedItems.Item(ITEM_INDEX).SyntaxPosition = 3
            DoOnce = False
        End If
        InitializePowerConfigGUIDSharedSwitchData = MyCommandItem.SharedItems.Item(ITEM_INDEX)
    End Function
End Module
