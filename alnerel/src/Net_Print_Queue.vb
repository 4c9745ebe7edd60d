''' <summary>
''' Builds the leaf options for Net Print Queue: one required, auto-quoted text box for the
''' Computer\Share target, and a help item. Each call fills the collection afresh from the Nothing
''' assignment, and Count sets its size.
''' </summary>
Module Net_Print_Queue
    Public Function InitializeNetPrintQueueData() As MyCommandItemCollection
        InitializeNetPrintQueueData = Nothing
        With InitializeNetPrintQueueData
            .Count = 2
            ' ReDim takes an upper bound, so Count 2 gives indexes 0 and 1; Count has to be set
            ' before this line.
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Net Print Queue"

            .Item(0).Index = 0
            .Item(0).DisplayName = "Computer\Share"
            .Item(0).InputControlType = InputControlTypeEnum.TextBox
            .Item(0).AutoQuote = True
            .Item(0).IsRequired = True
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' The target sits at SyntaxPosition 5, and help at 2 is below it.
            .Item(0).SyntaxPosition = 5

            'print help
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
