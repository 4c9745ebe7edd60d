''' <summary>
''' Builds the option list for the Net HelpMessage command: one required message number and a help
''' entry, rebuilt on every call.
''' </summary>
Module Net_HelpMessage
    Public Function InitializeNetHelpMessageData() As MyCommandItemCollection
        With InitializeNetHelpMessageData
            .Count = 2
            ReDim .Item(1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Net HelpMessage"
            With .Item(0)
                .Index = 0
                .DisplayName = "Message Number"
                .InputControlType = InputControlTypeEnum.TextBox
                ' The number is required but not auto-quoted, unlike the name fields in the other
                ' lists.
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 4
            End With
            With .Item(1)
                .Index = 1
                .DisplayName = "Help"
                .Switch = "help"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 2
            End With
        End With ' InitializeNetHelpMessageData
    End Function
End Module
