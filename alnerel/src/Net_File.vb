''' <summary>
''' Builds the option list for the Net File command: a quoted ID, a Close checkbox and a help entry,
''' rebuilt on every call since no Static cache is kept.
''' </summary>
Module Net_File
    Public Function InitializeNetFileData() As MyCommandItemCollection
        With InitializeNetFileData
            .Count = 3
            ReDim .Item(2)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Net File"
            With .Item(0)
                .Index = 0
                .DisplayName = "ID"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 4
            End With
            ' Close is a plain checkbox at position 5, right after the ID at 4.
            With .Item(1)
                .Index = 1
                .DisplayName = "Close"
                .Switch = "/close"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 5
            End With
            With .Item(2)
                .Index = 2
                .DisplayName = "Help"
                .Switch = "help"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 2
            End With
        End With ' InitializeNetFileData
    End Function
End Module
