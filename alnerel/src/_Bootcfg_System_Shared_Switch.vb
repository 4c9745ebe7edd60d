''' <summary>
''' Sets up shared slot 10 as the system item on the first call, guarded by a static flag, and
''' returns that slot on each call. Index 0 and syntax position 5 match the bootcfg command lists,
''' which place it in slot 0. Its shared values group is its own slot, 10.
''' </summary>
Module _Bootcfg_System_Shared_Switch
    Public Function InitializeBootcfgSystemSharedSwitchData() As MyCommandItem
        Static firstTime As Boolean = True

        If firstTime Then
            MyCommandItem.SharedItems.Item(10).Index = 0
            MyCommandItem.SharedItems.Item(10).DisplayName = "System"
            MyCommandItem.SharedItems.Item(10).Switch = "/S"
            MyCommandItem.SharedItems.Item(10).SharedValuesGroupIndex = 10
            MyCommandItem.SharedItems.Item(10).InputControlType = InputControlTypeEnum.TextBox
            MyCommandItem.SharedItems.Item(10).PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            MyCommandItem.SharedItems.Item(10).SyntaxPosition = 5
            firstTime = False
        End If

        Return MyCommandItem.SharedItems.Item(10)
    End Function
End Module
