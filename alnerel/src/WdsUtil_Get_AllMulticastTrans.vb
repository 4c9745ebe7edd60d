''' <summary>
''' Builds and returns the entry list for one command screen: a quoted server-name text field, two
''' checkbox switches and a trailing help entry. A fresh collection is filled in display order, and
''' its array grows by one slot per entry. Each entry's Index equals its array slot, and Count is
''' set to the number of slots at the end. The call advances the shared counter
''' globalNextSyntaxPosition_ by exactly one and numbers its entries' SyntaxPosition upward from
''' there. So the positions it hands out depend on the counter's value when it is called.
''' </summary>
Module WdsUtil_Get_AllMulticastTrans


    Public Function InitializeWdsUtilGetAllMulticastTransData() As alnerel.MyCommandItemCollection
        Dim CommandDataList As New alnerel.MyCommandItemCollection
        CommandDataList.ExtractDataOfSelectedItemOnly = False
        CommandDataList.IsEndOfBranch = True
        CommandDataList.CurrentlySelectedItemIndex = -1 ' indicating "nothing" is currently selected
        Dim commandItem As New alnerel.MyCommandItem
        ' Starting at -1 lets the first increment yield 0, the first array slot; after the help
        ' entry, itemCount is the last slot, so Count becomes itemCount + 1.
        Dim itemCount As Integer = -1
        ' ******************** "/server:" *****************************
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        ' The shared counter was moved by one just above, and this local copy is bumped again
        ' before each entry. With the counter at 0 on entry, it ends at 1, and the entries get 2,
        ' 3 and 4, with help at 5.
        Dim currentSyntaxPosition As Integer = globalNextSyntaxPosition_
        commandItem = InitializeMyCommandItem()
        itemCount = itemCount + 1 ' 0
        currentSyntaxPosition = currentSyntaxPosition + 1
        commandItem.Index = itemCount
        commandItem.DisplayName = "server name "
        commandItem.Switch = "/server:"
        commandItem.SharedValuesGroupIndex = 67
        commandItem.InputControlType = InputControlTypeEnum.TextBox 'TEXT
        commandItem.AutoQuote = True
        commandItem.ConcatenateTextValueToPrevText = True
        commandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        commandItem.SyntaxPosition = currentSyntaxPosition
        ' ReDim Preserve enlarges the array to itemCount + 1 slots and keeps the entries already
        ' stored, so the assignment below writes into the new last slot.
        ReDim Preserve CommandDataList.Item(itemCount)
        CommandDataList.Item(itemCount) = commandItem
        ' ******************** "/show:clients" *****************************
        commandItem = InitializeMyCommandItem()
        itemCount = itemCount + 1 ' 1
        currentSyntaxPosition = currentSyntaxPosition + 1
        commandItem.Index = itemCount
        commandItem.DisplayName = "Display information about client computers"
        commandItem.Switch = "/show:clients"
        commandItem.InputControlType = InputControlTypeEnum.CheckBox 'CHECKBOX
        commandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        commandItem.SyntaxPosition = currentSyntaxPosition
        ReDim Preserve CommandDataList.Item(itemCount)
        CommandDataList.Item(itemCount) = commandItem
        ' ******************** "/excludedeletepending" *****************************
        commandItem = InitializeMyCommandItem()
        itemCount = itemCount + 1 ' 2
        currentSyntaxPosition = currentSyntaxPosition + 1
        commandItem.Index = itemCount
        commandItem.DisplayName = "Exclude deactivated transmissions"
        commandItem.Switch = "/excludedeletepending"
        commandItem.InputControlType = InputControlTypeEnum.CheckBox 'CHECKBOX
        commandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        commandItem.SyntaxPosition = currentSyntaxPosition
        ReDim Preserve CommandDataList.Item(itemCount)
        CommandDataList.Item(itemCount) = commandItem
        '*********************** HELP Item *********************************
        Dim helpCommandItem As New alnerel.MyCommandItem
        ' The help entry is created with New rather than InitializeMyCommandItem, so it carries
        ' only the properties set here plus the type's own defaults. Being added last, it always
        ' takes the final slot and the highest syntax position.
        itemCount = itemCount + 1
        currentSyntaxPosition = currentSyntaxPosition + 1
        helpCommandItem.Index = itemCount
        helpCommandItem.DisplayName = "Help"
        helpCommandItem.Switch = "/?"
        helpCommandItem.ExecuteOnDBLClick = True
        helpCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        helpCommandItem.IsHelpItem = True
        helpCommandItem.SyntaxPosition = currentSyntaxPosition
        ReDim Preserve CommandDataList.Item(itemCount)
        CommandDataList.Item(itemCount) = helpCommandItem
        '*********************************************************
        CommandDataList.Count = itemCount + 1
        ' Count was set from the last slot index plus one, so it matches the array length built
        ' above, 4 here.
        Return CommandDataList
    End Function

End Module
