''' <summary>
''' Builds the leaf options for showing shares: an auto-quoted Share Name text box and a help item,
''' returned as a new collection on each call. No item is marked required.
''' </summary>
Module Net_Share_Show
    Public Function InitializeNetShareShowData() As MyCommandItemCollection
        InitializeNetShareShowData = Nothing
        With InitializeNetShareShowData
            .Count = 2
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Net Share"

            'net share computername
            .Item(0).Index = 0
            .Item(0).DisplayName = "Share Name"
            .Item(0).InputControlType = InputControlTypeEnum.TextBox
            .Item(0).AutoQuote = True
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Share Name takes position 4 and help takes position 2, the same layout as the other
            ' single-argument collections such as Net Start.
            .Item(0).SyntaxPosition = 4

            'net share help
            .Item(1).Index = 1
            .Item(1).DisplayName = "Help"
            .Item(1).Switch = "help"
            .Item(1).ExecuteOnDBLClick = True
            .Item(1).PermanentBgColor = globalHelpItemBackgroundColoR_
            .Item(1).IsHelpItem = True
            .Item(1).SyntaxPosition = 2

        End With
    End Function
End Module
