''' <summary>
''' Builds the option list for a battery report command: three switches for the output file, an XML
''' checkbox and a day count, followed by a Help item. Each switch is started from
''' InitializeMyCommandItem(), filled in, and then appended to the returned collection's Item array
''' by growing it one slot at a time with ReDim Preserve. Two counters run alongside each other.
''' DeclaratorIndex gives each item its array position and Index, and ItemSyntaxDisplayOrder gives
''' its SyntaxPosition. Count is set at the end from the last index, so it must stay the final step.
''' </summary>
Module PowerConfig_BatteryReport
    Public Function InitializePowerConfigBatteryReportData() As MyCommandItemCollection
        ' The flags are assigned to the function's own name, which VB uses as the return value.
        ' CurrentlySelectedItemIndex starts at -1, which is below every valid zero-based index.
        InitializePowerConfigBatteryReportData.ExtractDataOfSelectedItemOnly = False : InitializePowerConfigBatteryReportData.IsEndOfBranch = True : InitializePowerConfigBatteryReportData.CurrentlySelectedItemIndex = -1
        Dim m As MyCommandItem
        Dim DeclaratorIndex As Integer = -1
        ' Starting at 3 and incrementing before each use gives the three switches positions 4, 5
        ' and 6.
        Dim ItemSyntaxDisplayOrder As Integer = 3
        '--------------------------------------------------------------------------------------
        '/output switch
        '--------------------------------------------------------------------------------------
        m = InitializeMyCommandItem()
        ' Both counters advance before the item is filled, so the first switch gets Index 0 and
        ' SyntaxPosition 4.
        DeclaratorIndex += 1 : ItemSyntaxDisplayOrder += 1

        m.Index = DeclaratorIndex
        m.DisplayName = "HTML or XML file to store report"
        m.Switch = "/output"
        m.InputControlType = InputControlTypeEnum.TextBox
        m.BrowseDialogType = BrowseDialogTypeStruct.FileSave
        m.AutoQuote = True
        m.FileFilterString = "HTML files(*.htm)|*.htm|XML files(*.xml)|*.xml"
        m.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        m.SyntaxPosition = ItemSyntaxDisplayOrder
        ' ReDim Preserve grows the array to DeclaratorIndex + 1 slots and keeps the earlier
        ' entries, and the new last slot receives this item.
        ReDim Preserve InitializePowerConfigBatteryReportData.Item(DeclaratorIndex) : InitializePowerConfigBatteryReportData.Item(DeclaratorIndex) = m
        '--------------------------------------------------------------------------------------
        '/xml switch
        '--------------------------------------------------------------------------------------
        m = InitializeMyCommandItem()
        DeclaratorIndex += 1 : ItemSyntaxDisplayOrder += 1

        m.Index = DeclaratorIndex
        m.DisplayName = "Format the report file as XML"
        m.Switch = "/xml"
        m.InputControlType = InputControlTypeEnum.CheckBox
        m.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        m.SyntaxPosition = ItemSyntaxDisplayOrder
        ReDim Preserve InitializePowerConfigBatteryReportData.Item(DeclaratorIndex) : InitializePowerConfigBatteryReportData.Item(DeclaratorIndex) = m
        '--------------------------------------------------------------------------------------
        '/duration switch
        '--------------------------------------------------------------------------------------
        m = InitializeMyCommandItem()
        DeclaratorIndex += 1 : ItemSyntaxDisplayOrder += 1

        m.Index = DeclaratorIndex
        m.DisplayName = "number of days to analyze for the report"
        m.Switch = "/duration"
        m.InputControlType = InputControlTypeEnum.TextBox
        m.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        m.SyntaxPosition = ItemSyntaxDisplayOrder
        ReDim Preserve InitializePowerConfigBatteryReportData.Item(DeclaratorIndex) : InitializePowerConfigBatteryReportData.Item(DeclaratorIndex) = m
        ' The Help item is created with New rather than InitializeMyCommandItem(), so it starts
        ' from the type's plain defaults.
        Dim mt As New MyCommandItem
        DeclaratorIndex += 1 : ItemSyntaxDisplayOrder += 1
        mt.Index = DeclaratorIndex
        mt.DisplayName = "Help"
        mt.Switch = "/?"
        mt.ExecuteOnDBLClick = True
        mt.PermanentBgColor = globalHelpItemBackgroundColoR_
        mt.IsHelpItem = True
        ' The fixed position 2 ranks Help ahead of every switch (positions 4 to 6), even though it
        ' sits last in the array at index 3. The counter increment above therefore has no effect
        ' on Help.
        mt.SyntaxPosition = 2
        ReDim Preserve InitializePowerConfigBatteryReportData.Item(DeclaratorIndex) : InitializePowerConfigBatteryReportData.Item(DeclaratorIndex) = mt
        ' Count is one more than the last zero-based index, which gives 4 for /output, /xml,
        ' /duration and Help.
        InitializePowerConfigBatteryReportData.Count = DeclaratorIndex + 1
    End Function
End Module
