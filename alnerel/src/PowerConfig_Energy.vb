''' <summary>
''' Builds the option list for an energy report command. It holds five switches (/output, /trace,
''' /d, /xml and /duration) followed by a Help item, each appended to the returned array with ReDim
''' Preserve. /output and /trace list each other in ExclusiveList, and /d names /trace in its
''' dependency string. This means the switch texts are referenced from other items and must be
''' changed together. The Help item takes a fixed SyntaxPosition instead of the running counter.
''' </summary>
Module PowerConfig_Energy
    Public Function InitializePowerConfigEnergyData() As MyCommandItemCollection
        InitializePowerConfigEnergyData.ExtractDataOfSelectedItemOnly = False : InitializePowerConfigEnergyData.IsEndOfBranch = True : InitializePowerConfigEnergyData.CurrentlySelectedItemIndex = -1
        Dim m As MyCommandItem
        Dim DeclaratorIndex As Integer = -1
        ' Starting at 3 gives the five switches SyntaxPositions 4 through 8, with indexes 0
        ' through 4.
        Dim ItemSyntaxDisplayOrder As Integer = 3
        '--------------------------------------------------------------------------------------
        '/output switch
        '--------------------------------------------------------------------------------------
        m = InitializeMyCommandItem()
        DeclaratorIndex += 1 : ItemSyntaxDisplayOrder += 1

        m.Index = DeclaratorIndex
        m.DisplayName = "energy report HTML or XML file"
        m.Switch = "/output"
        ' ExclusiveList names /trace with a trailing dash. The /trace item below names /output in
        ' the same form, so the pairing runs in both directions.
        m.ExclusiveList = "/trace-"
        m.InputControlType = InputControlTypeEnum.TextBox
        m.BrowseDialogType = BrowseDialogTypeStruct.FileSave
        m.AutoQuote = True
        m.FileFilterString = "HTML files(*.htm)|*.htm|XML files(*.xml)|*.xml"
        m.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        m.SyntaxPosition = ItemSyntaxDisplayOrder
        ReDim Preserve InitializePowerConfigEnergyData.Item(DeclaratorIndex) : InitializePowerConfigEnergyData.Item(DeclaratorIndex) = m
        '--------------------------------------------------------------------------------------
        '/trace switch
        '--------------------------------------------------------------------------------------
        m = InitializeMyCommandItem()
        DeclaratorIndex += 1 : ItemSyntaxDisplayOrder += 1

        m.Index = DeclaratorIndex
        m.DisplayName = "Record system behavior without analysing"
        m.Switch = "/trace"
        ' This mirrors the /output item's ExclusiveList. Renaming either switch means updating
        ' both lists.
        m.ExclusiveList = "/output-"
        m.InputControlType = InputControlTypeEnum.CheckBox
        m.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        m.SyntaxPosition = ItemSyntaxDisplayOrder
        ReDim Preserve InitializePowerConfigEnergyData.Item(DeclaratorIndex) : InitializePowerConfigEnergyData.Item(DeclaratorIndex) = m
        '--------------------------------------------------------------------------------------
        '/d switch
        '--------------------------------------------------------------------------------------
        m = InitializeMyCommandItem()
        DeclaratorIndex += 1 : ItemSyntaxDisplayOrder += 1

        m.Index = DeclaratorIndex
        m.DisplayName = "directory to store trace data"
        m.Switch = "/d"
        ' The text before ^ is the /trace switch, not a display name, so this entry refers to that
        ' switch by its command text.
        m.DependencyPolicies = "/trace^14~24"
        ' A folder browser is used here because this item takes a directory. The /output item uses
        ' a file-save dialog instead.
        m.BrowseDialogType = BrowseDialogTypeStruct.Folder
        m.InputControlType = InputControlTypeEnum.TextBox
        m.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        m.SyntaxPosition = ItemSyntaxDisplayOrder
        ReDim Preserve InitializePowerConfigEnergyData.Item(DeclaratorIndex) : InitializePowerConfigEnergyData.Item(DeclaratorIndex) = m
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
        ReDim Preserve InitializePowerConfigEnergyData.Item(DeclaratorIndex) : InitializePowerConfigEnergyData.Item(DeclaratorIndex) = m
        '--------------------------------------------------------------------------------------
        '/duration switch
        '--------------------------------------------------------------------------------------
        m = InitializeMyCommandItem()
        DeclaratorIndex += 1 : ItemSyntaxDisplayOrder += 1

        m.Index = DeclaratorIndex
        ' This unit differs from the battery report's /duration, which is labelled in days.
        m.DisplayName = "number of seconds to observe system behavior"
        m.Switch = "/duration"
        m.InputControlType = InputControlTypeEnum.TextBox
        m.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        m.SyntaxPosition = ItemSyntaxDisplayOrder
        ReDim Preserve InitializePowerConfigEnergyData.Item(DeclaratorIndex) : InitializePowerConfigEnergyData.Item(DeclaratorIndex) = m
        '--------------------------------------------------------------------------------------
        ' '/?' Help switch 
        '--------------------------------------------------------------------------------------
        Dim mt As New MyCommandItem
        DeclaratorIndex += 1 : ItemSyntaxDisplayOrder += 1
        mt.Index = DeclaratorIndex
        mt.DisplayName = "Help"
        mt.Switch = "/?"
        mt.ExecuteOnDBLClick = True
        mt.PermanentBgColor = globalHelpItemBackgroundColoR_
        mt.IsHelpItem = True
        ' The fixed position 2 puts Help ahead of switches at positions 4 to 8, although it is
        ' stored last at index 5.
        mt.SyntaxPosition = 2
        ReDim Preserve InitializePowerConfigEnergyData.Item(DeclaratorIndex) : InitializePowerConfigEnergyData.Item(DeclaratorIndex) = mt
        ' Six entries give a Count of 6.
        InitializePowerConfigEnergyData.Count = DeclaratorIndex + 1
    End Function
End Module
