''' <summary>
''' Fills shared slot 12 with the password item on the first call only, using a static flag, and
''' returns that slot on every call. The item is a text box marked as a password. Index 2 and syntax
''' position 7 match its place after the system and user items, and its shared values group is its
''' own slot, 12.
''' </summary>
Module _Bootcfg_Password_Shared_Switch
    Public Function InitializeBootcfgPasswordSharedSwitchData() As MyCommandItem
        Static firstTime As Boolean = True

        If firstTime Then
            MyCommandItem.SharedItems.Item(12).Index = 2
            MyCommandItem.SharedItems.Item(12).DisplayName = "Password"
            MyCommandItem.SharedItems.Item(12).Switch = "/P"
            MyCommandItem.SharedItems.Item(12).SharedValuesGroupIndex = 12
            MyCommandItem.SharedItems.Item(12).InputControlType = InputControlTypeEnum.TextBox
            MyCommandItem.SharedItems.Item(12).IsPassword = True
            MyCommandItem.SharedItems.Item(12).PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            MyCommandItem.SharedItems.Item(12).SyntaxPosition = 7
            firstTime = False
        End If

        Return MyCommandItem.SharedItems.Item(12)
    End Function
End Module
