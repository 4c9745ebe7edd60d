' Builds the leaf option list for synchronizing the clock: a computer-name text box,
' text-and-check-box entries for Domain and RTS Domain, a Set check box and a Help entry.
' InitializeNetTimeData stores the result as the subcommands of its Synchronize item.
Imports alnerel.Declarations
Module Net_Time_Synchronize

    Function InitializeNetTimeSynchronizeData() As MyCommandItemCollection

        With InitializeNetTimeSynchronizeData
            ' ReDim takes an upper bound, so ReDim .Item(4) makes indices 0 to 4, five slots,
            ' matching Count; each item's Index repeats its array position.
            .Count = 5
            ReDim .Item(4)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True 'This command has no next options
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Net Time"

            With .Item(0)
                .Index = 0
                .DisplayName = "Computer Name"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                ' Dash-separated names of sibling items, by Switch or, for an item with no switch,
                ' by DisplayName. Computer Name, Domain and RTS Domain each list the other two,
                ' forming one symmetric group.
                .ExclusiveList = "/domain-/rtsdomain-"
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 4
            End With

            With .Item(1)
                .Index = 1
                .DisplayName = "Domain"
                .Switch = "/domain"
                .TextboxOnlySwitch = ":"
                .ExclusiveList = "/rtsdomain-Computer Name-"
                .InputControlType = InputControlTypeEnum.TextAndCheckBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 5
            End With

            With .Item(2)
                .Index = 2
                .DisplayName = "RTS Domain"
                .Switch = "/rtsdomain"
                .TextboxOnlySwitch = ":"
                .ExclusiveList = "/domain-Computer Name-"
                .InputControlType = InputControlTypeEnum.TextAndCheckBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 6
            End With

            With .Item(3)
                .Index = 3
                .DisplayName = "Set"
                .Switch = "/set"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With

            With .Item(4)
                .Index = 4
                .DisplayName = "Help"
                ' The help switch is the bare word help with no slash, and its SyntaxPosition 2
                ' sits below the 4 to 7 used by the other items.
                .Switch = "help"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 2
            End With

        End With
    End Function
End Module
