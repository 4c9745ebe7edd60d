''' <summary>
''' Fills slot 27 of the shared MyCommandItem.SharedItems array with a System text-box item on the
''' first call, and returns that slot's item on every call.
''' </summary>
Module _Openfiles_server_Shared_Switch
    Public Function InitializeOpenfilesServerSharedSwitchData() As MyCommandItem
        Dim il_Offset As Integer
        ' Static keeps the flag between calls. Later calls skip setup and return the slot with
        ' whatever values it then holds.
        Static blnFirstTime As Boolean = True
        il_Offset = 27 'computer
        If blnFirstTime Then
            MyCommandItem.SharedItems.Item(il_Offset).Index = 0
            MyCommandItem.SharedItems.Item(il_Offset).DisplayName = "System"
            MyCommandItem.SharedItems.Item(il_Offset).Switch = "/s"

            MyCommandItem.SharedItems.Item(il_Offset).SharedValuesGroupIndex = il_Offset
            MyCommandItem.SharedItems.Item(il_Offset).InputControlType = InputControlTypeEnum.TextBox
            MyCommandItem.SharedItems.Item(il_Offset).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyCommandItem.SharedItems.Item(il_Offset).SyntaxPosition = 2

            blnFirstTime = False
        End If

        InitializeOpenfilesServerSharedSwitchData = MyCommandItem.SharedItems.Item(il_Offset)
    End Function
End Module
