''' <summary>
''' Sets up shared slot 11 as the user name item on the first call, guarded by a static flag, and
''' returns that slot on every call. It is a text box with a users browse dialog. Index 1 and syntax
''' position 6 place it between the system and password items, and its shared values group is slot
''' 11.
''' </summary>
Module _Bootcfg_User_Shared_Switch
    Public Function InitializeBootcfgUserSharedSwitchData() As MyCommandItem
        Static firstTime As Boolean = True

        If firstTime Then
            MyCommandItem.SharedItems.Item(11).Index = 1
            MyCommandItem.SharedItems.Item(11).DisplayName = "User Name"
            MyCommandItem.SharedItems.Item(11).Switch = "/U"
            MyCommandItem.SharedItems.Item(11).SharedValuesGroupIndex = 11
            MyCommandItem.SharedItems.Item(11).InputControlType = InputControlTypeEnum.TextBox
            MyCommandItem.SharedItems.Item(11).BrowseDialogType = BrowseDialogTypeStruct.Users
            MyCommandItem.SharedItems.Item(11).PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            MyCommandItem.SharedItems.Item(11).SyntaxPosition = 6
            firstTime = False
        End If

        Return MyCommandItem.SharedItems.Item(11)
    End Function
End Module
