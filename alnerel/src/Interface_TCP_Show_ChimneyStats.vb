''' <summary>
''' Builds the leaf list for showing chimney statistics: an "interface=" text entry followed by
''' Help, at indices 0 and 1 and at syntax positions 6 and 7.
''' </summary>
Module Interface_TCP_Show_ChimneyStats
    Function InitializeNetshInterfaceTCPShowChimneyStatsData() As MyCommandItemCollection
        InitializeNetshInterfaceTCPShowChimneyStatsData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshInterfaceTCPShowChimneyStatsData.IsEndOfBranch = True
        InitializeNetshInterfaceTCPShowChimneyStatsData.CurrentlySelectedItemIndex = -1
        Dim aNewItem As New MyCommandItem
        Dim cIData As Integer = -1
        Dim SpaceMultiplier As Integer
        SpaceMultiplier = 5

        'add interface
        aNewItem = Functions.InitializeMyCommandItem
        cIData += 1
        SpaceMultiplier += 1
        aNewItem.Index = cIData
        aNewItem.DisplayName = "interface"
        aNewItem.Switch = "interface="
        aNewItem.InputControlType = InputControlTypeEnum.TextBox
        ' The text box is paired with the NicName browse dialog type. This is the only entry in
        ' these modules that sets BrowseDialogType.
        aNewItem.BrowseDialogType = BrowseDialogTypeStruct.NicName
        aNewItem.AutoQuote = True
        aNewItem.ConcatenateTextValueToPrevText = True
        aNewItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aNewItem.SyntaxPosition = SpaceMultiplier
        ReDim Preserve InitializeNetshInterfaceTCPShowChimneyStatsData.Item(cIData)
        InitializeNetshInterfaceTCPShowChimneyStatsData.Item(cIData) = aNewItem

        'add help
        Dim aLastItem As New MyCommandItem
        cIData += 1
        ' Raised to 7, which places Help one position after the interface entry.
        SpaceMultiplier += 1
        aLastItem.Index = cIData
        aLastItem.DisplayName = "Help"
        aLastItem.Switch = "?"
        aLastItem.ExecuteOnDBLClick = True
        aLastItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        aLastItem.IsHelpItem = True
        aLastItem.SyntaxPosition = SpaceMultiplier
        ReDim Preserve InitializeNetshInterfaceTCPShowChimneyStatsData.Item(cIData)
        InitializeNetshInterfaceTCPShowChimneyStatsData.Item(cIData) = aLastItem

        ' Count = 1 + 1 = 2 entries: interface and Help.
        InitializeNetshInterfaceTCPShowChimneyStatsData.Count = cIData + 1
    End Function


End Module
