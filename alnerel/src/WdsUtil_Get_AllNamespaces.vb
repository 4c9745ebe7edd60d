''' <summary>
''' Builds and returns the entry list for a command that takes a quoted server name, a quoted
''' content provider name and two checkbox switches, with help last. The function fills a new
''' collection entry by entry. Each entry takes the next array slot as its Index and the next value
''' of a local syntax counter as its SyntaxPosition. The local counter starts from the shared
''' globalNextSyntaxPosition_, which this call advances by only one however many entries it adds. No
''' entry is pre-selected, and Count is derived from the final slot index.
''' </summary>
Module WdsUtil_Get_AllNamespaces

    Public Function InitializeWdsUtilGetAllNamespacesData() As alnerel.MyCommandItemCollection
        Dim CommandDataList As New alnerel.MyCommandItemCollection
        CommandDataList.ExtractDataOfSelectedItemOnly = False
        CommandDataList.IsEndOfBranch = True
        CommandDataList.CurrentlySelectedItemIndex = -1 ' indicating "nothing" is currently selected
        Dim commandItem As New alnerel.MyCommandItem
        ' The slot index starts one below zero so the first increment gives slot 0; each later
        ' section repeats the same increment, so the trailing comments 0 to 3 track the slots.
        Dim itemCount As Integer = -1
        ' ******************** "/server:" *****************************
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        ' Tracing positions with the shared counter at 0 beforehand: it becomes 1, and the four
        ' switch entries get 2 to 5, with help at 6.
        Dim currentSyntaxPosition As Integer = globalNextSyntaxPosition_
        commandItem = InitializeMyCommandItem()
        itemCount = itemCount + 1 ' 0
        currentSyntaxPosition = currentSyntaxPosition + 1
        commandItem.Index = itemCount
        commandItem.DisplayName = "server name "
        commandItem.Switch = "/server:"
        ' The same group index 67 is set on the /server: entries built by the other modules here,
        ' so all of them carry one shared group value.
        commandItem.SharedValuesGroupIndex = 67
        commandItem.InputControlType = InputControlTypeEnum.TextBox 'TEXT
        commandItem.AutoQuote = True
        commandItem.ConcatenateTextValueToPrevText = True
        commandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        commandItem.SyntaxPosition = currentSyntaxPosition
        ReDim Preserve CommandDataList.Item(itemCount)
        CommandDataList.Item(itemCount) = commandItem

        ' ******************** "/contentprovider:" *****************************
        commandItem = InitializeMyCommandItem()
        ' The content provider entry follows the server entry's text-field pattern (quoted, joined
        ' to preceding text) but sets no shared group index.
        itemCount = itemCount + 1 ' 1
        currentSyntaxPosition = currentSyntaxPosition + 1
        commandItem.Index = itemCount
        commandItem.DisplayName = "content provider name "
        commandItem.Switch = "/contentprovider:"
        ' Only the text fields set AutoQuote and ConcatenateTextValueToPrevText; the checkbox
        ' entries below leave both at whatever InitializeMyCommandItem gives them.
        commandItem.InputControlType = InputControlTypeEnum.TextBox 'TEXT
        commandItem.AutoQuote = True
        commandItem.ConcatenateTextValueToPrevText = True
        commandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        commandItem.SyntaxPosition = currentSyntaxPosition
        ReDim Preserve CommandDataList.Item(itemCount)
        CommandDataList.Item(itemCount) = commandItem

        ' ******************** "/show:clients" *****************************
        commandItem = InitializeMyCommandItem()
        itemCount = itemCount + 1 ' 2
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
        itemCount = itemCount + 1 ' 3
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
        ' The help entry takes the next slot after the last switch, here slot 4, and the next
        ' local syntax position, so reordering sections above shifts its numbers too.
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
        ' Count is itemCount + 1, which is 5 here: four switches plus help.
        Return CommandDataList
    End Function

End Module
