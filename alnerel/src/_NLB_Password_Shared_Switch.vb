''' <summary>
''' Fills shared slot 39 of MyCommandItem.SharedItems with the remote-control password switch,
''' marked IsPassword, but only on the first call, guarded by a Static flag. It returns that slot on
''' every call. SharedItems must already hold slot 39 before the first call. The callers shown
''' overwrite Index and SyntaxPosition after placing the item.
''' </summary>
Module _NLB_Password_Shared_Switch
    Public Function InitializeNlbPasswordSharedSwitchData() As MyCommandItem
        Static firstTimeHere As Boolean = True
        Const SHARED_DATA_ITEM_INDEX As Integer = 39
        If firstTimeHere Then
            With MyCommandItem.SharedItems
                .Item(SHARED_DATA_ITEM_INDEX).Index = 0
                .Item(SHARED_DATA_ITEM_INDEX).DisplayName = "RemoteControlPassword"
                .Item(SHARED_DATA_ITEM_INDEX).Switch = "/passw"
                .Item(SHARED_DATA_ITEM_INDEX).SharedValuesGroupIndex = SHARED_DATA_ITEM_INDEX
                .Item(SHARED_DATA_ITEM_INDEX).InputControlType = InputControlTypeEnum.TextBox
                .Item(SHARED_DATA_ITEM_INDEX).IsPassword = True
                .Item(SHARED_DATA_ITEM_INDEX).PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .Item(SHARED_DATA_ITEM_INDEX).SyntaxPosition = 2
            End With
            firstTimeHere = False
        End If
        Return MyCommandItem.SharedItems.Item(SHARED_DATA_ITEM_INDEX)
    End Function
End Module
