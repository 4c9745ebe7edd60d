' Builds the leaf parameter level for IPX set access. It holds one required mode combo box with
' two choices and a help entry. The level sets IsEndOfBranch and clears
' ExtractDataOfSelectedItemOnly, unlike the command-list level that calls it. Positions are fixed
' at 7 for the value and 8 for help.
Option Strict Off
Option Explicit On

Module RemoteAccess_IPX_Set_Access

    Public Function InitializeNetshRemoteAccessIPXSetAccessData() As MyCommandItemCollection

        With InitializeNetshRemoteAccessIPXSetAccessData

            .Count = 2
            ' Upper bound 1 yields the two slots counted above, index 0 for mode and index 1 for
            ' help.
            ReDim .Item(1)

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            .ParentName = "Netsh RemoteAccess ipx Set access"

            With .Item(0)
                .Index = 0
                '        access {all | serveronly}
                .DisplayName = "Mode"
                .Switch = "mode="
                .InputControlType = InputControlTypeEnum.ComboBox
                .AutoQuote = True

                ' Each choice pairs a shown label with its switch text. Picking ServerOnly pairs
                ' mode= with SERVERONLY.
                With .ComboBoxItems
                    .Count = 2
                    ReDim .Item(.Count - 1)
                    .Item(0).DisplayName = "All"
                    .Item(0).Switch = "ALL"
                    .Item(1).DisplayName = "ServerOnly"
                    .Item(1).Switch = "SERVERONLY"
                End With

                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                ' Value entries in these leaf levels share this group colour, and help entries use
                ' the help colour instead.
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With

            With .Item(1)
                .Index = 1
                'Help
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
