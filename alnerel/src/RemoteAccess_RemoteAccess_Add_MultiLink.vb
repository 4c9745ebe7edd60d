' Builds the leaf parameter level for adding a multilink setting. It holds a required type combo
' box with two choices and a help entry, at fixed positions 7 and 8. As in the link level,
' descriptive labels map to short switch texts, and the level is marked end of branch.
Option Strict Off
Option Explicit On

Module RemoteAccess_RemoteAccess_Add_MultiLink


Public Function InitializeNetshRemoteAccessRemoteAccessAddMultiLinkData() As MyCommandItemCollection

    With InitializeNetshRemoteAccessRemoteAccessAddMultiLinkData

        .Count = 2
        ' Two slots, indices 0 and 1, matching Count = 2.
        ReDim .Item(1)

        .ExtractDataOfSelectedItemOnly = False
        .IsEndOfBranch = True
        .CurrentlySelectedItemIndex = -1

        .ParentName = "Netsh RemoteAccess Add MultiLink"


        With .Item(0)
            '    •Multi (Multilink PPP Sessions)
            '    •BACP (Bandwidth Allocation Control Protocol)
            .Index = 0
            .DisplayName = "Type"
            .Switch = "type="
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True

            With .ComboBoxItems
                .Count = 2
                ReDim .Item(.Count - 1)
                ' Choosing Multilink PPP Sessions supplies multi.
                .Item(0).DisplayName = "Multilink PPP Sessions"
                .Item(0).Switch = "multi"
                .Item(1).DisplayName = "Bandwidth Allocation Control Protocol"
                ' Choosing Bandwidth Allocation Control Protocol supplies bacp.
                .Item(1).Switch = "bacp"
            End With

            ' Required, so a type has to be picked before the command is complete.
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With

        With .Item(1)
            'Help
            .Index = 1
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 8
        End With

    End With
End Function


End Module
