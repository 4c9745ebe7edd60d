Module _W32Time_computer_Shared_Switch
Public Function InitializeW32TimeComputerSharedSwitchData() As MyCommandItem
    'initialize shared switches
    ' It is assumed that MyCommandItem.SharedItems has been dimensioned already
    '  and any reqiured initialization has been already carried out to the
    '  "SharedItems" collection
    ' We only need to intialize the individual items to be shared.
    Static ComputerItemsInitialized As Boolean = True
    ' The same number is both the slot in SharedItems and the shared values group index, so
    ' SharedItems must already reach index 25.
    Dim ItemNumber As Integer = 25
    If ComputerItemsInitialized Then
        MyCommandItem.SharedItems.Item(ItemNumber).Index = 0 ' <--- set to 0 always
        MyCommandItem.SharedItems.Item(ItemNumber).DisplayName = "Computer"
        MyCommandItem.SharedItems.Item(ItemNumber).Switch = "/computer:"
        MyCommandItem.SharedItems.Item(ItemNumber).SharedValuesGroupIndex = ItemNumber
        MyCommandItem.SharedItems.Item(ItemNumber).InputControlType = InputControlTypeEnum.TextBox
        MyCommandItem.SharedItems.Item(ItemNumber).ConcatenateTextValueToPrevText = True
        MyCommandItem.SharedItems.Item(ItemNumber).PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
        MyCommandItem.SharedItems.Item(ItemNumber).SyntaxPosition = 3
        ComputerItemsInitialized = False
    End If
    InitializeW32TimeComputerSharedSwitchData = MyCommandItem.SharedItems.Item(ItemNumber)
End Function
End Module
