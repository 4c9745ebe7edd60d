''' <summary>
''' Fills shared slot 40 of MyCommandItem.SharedItems with the remote-control UDP port switch. A
''' Static flag limits the field setup to the first call, and later calls just return the slot.
''' Unlike the password item, it sets no IsPassword flag. SharedValuesGroupIndex again equals its
''' own slot, 40.
''' </summary>
Module _NLB_Port_Shared_Switch
    Public Function InitializeNlbPortSharedSwitchData() As MyCommandItem
        Static firstTimeHere As Boolean = True
        Const SHARED_DATA_ITEM_INDEX As Integer = 40
        If firstTimeHere Then
            With MyCommandItem.SharedItems
                .Item(SHARED_DATA_ITEM_INDEX).Index = 0
                .Item(SHARED_DATA_ITEM_INDEX).DisplayName = "RemoteControlUDPPort"
                .Item(SHARED_DATA_ITEM_INDEX).Switch = "/port"
                .Item(SHARED_DATA_ITEM_INDEX).SharedValuesGroupIndex = SHARED_DATA_ITEM_INDEX
                .Item(SHARED_DATA_ITEM_INDEX).InputControlType = InputControlTypeEnum.TextBox
                .Item(SHARED_DATA_ITEM_INDEX).PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .Item(SHARED_DATA_ITEM_INDEX).SyntaxPosition = 2
            End With
            firstTimeHere = False
        End If
        Return MyCommandItem.SharedItems.Item(SHARED_DATA_ITEM_INDEX)
    End Function
End Module
