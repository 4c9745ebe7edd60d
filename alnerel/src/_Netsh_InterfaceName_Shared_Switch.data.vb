''' <summary>
''' Fills slot 43 of MyCommandItem.SharedItems with an interface-name parameter (switch name=,
''' browse type NicName, required, auto-quoted) and returns that slot's item. The fill happens only
''' on the first call; later calls return the stored item unchanged.
''' </summary>
Module _Netsh_InterfaceName_Shared_Switch
    Public Function InitializeNesthInterfaceNameSharedSwitchData() As MyCommandItem
        ' Static keeps the flag across calls; it starts True and the block below clears it, so the
        ' slot is filled once.
        Static isGlobalSharedCmdItemInitialized As Boolean = True

        Dim SharedItemGrpTmp As Integer = 43

        If isGlobalSharedCmdItemInitialized = True Then ' For netsh root data column
            MyCommandItem.SharedItems.Item(SharedItemGrpTmp).Index = 0
            MyCommandItem.SharedItems.Item(SharedItemGrpTmp).DisplayName = "Interface Name"
            MyCommandItem.SharedItems.Item(SharedItemGrpTmp).Switch = "name="
            ' SharedValuesGroupIndex points back at the item's own slot, 43.
            MyCommandItem.SharedItems.Item(SharedItemGrpTmp).SharedValuesGroupIndex = SharedItemGrpTmp
            MyCommandItem.SharedItems.Item(SharedItemGrpTmp).InputControlType = InputControlTypeEnum.TextBox 'TextBox

            MyCommandItem.SharedItems.Item(SharedItemGrpTmp).BrowseDialogType = BrowseDialogTypeStruct.NicName
            MyCommandItem.SharedItems.Item(SharedItemGrpTmp).IsRequired = True
            MyCommandItem.SharedItems.Item(SharedItemGrpTmp).AutoQuote = True
            MyCommandItem.SharedItems.Item(SharedItemGrpTmp).ConcatenateTextValueToPrevText = True
            MyCommandItem.SharedItems.Item(SharedItemGrpTmp).PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            ' Syntax position is fixed at 5 rather than taken from a counter.
            MyCommandItem.SharedItems.Item(SharedItemGrpTmp).SyntaxPosition = 5

            isGlobalSharedCmdItemInitialized = False
        End If

        Return MyCommandItem.SharedItems.Item(SharedItemGrpTmp)

    End Function
End Module
