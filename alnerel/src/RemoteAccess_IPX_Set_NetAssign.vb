' Builds the leaf parameter level for IPX set netassign. It holds a required mode combo box
' offering four address-assignment modes, plus a help entry. It follows the same pattern as the
' other IPX set leaves: end of branch, nothing selected, value at position 7 and help at 8.
Option Strict Off
Option Explicit On

Module RemoteAccess_IPX_Set_NetAssign

Public Function InitializeNetshRemoteAccessIPXSetNetAssignData() As MyCommandItemCollection

    With InitializeNetshRemoteAccessIPXSetNetAssignData

        .Count = 2
        ' Upper bound 1 yields the two top-level slots: mode and help.
        ReDim .Item(1)

        .ExtractDataOfSelectedItemOnly = False
        .IsEndOfBranch = True
        .CurrentlySelectedItemIndex = -1

        .ParentName = "Netsh RemoteAccess ipx Set netassign"

        With .Item(0)
            .Index = 0
            '        netassign mode={auto | pool | autosame | poolsame}
            .DisplayName = "Mode"
            .Switch = "mode="

            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True

            With .ComboBoxItems
                ' With four choices, ReDim .Item(.Count - 1) gives upper bound 3, so slots 0 to 3
                ' hold Auto, Pool, AutoSame and PoolSame. A fifth choice needs the count raised
                ' first.
                .Count = 4
                ReDim .Item(.Count - 1)
                .Item(0).DisplayName = "Auto"
                .Item(0).Switch = "AUTO"
                .Item(1).DisplayName = "Pool"
                .Item(1).Switch = "POOL"
                .Item(2).DisplayName = "AutoSame"
                .Item(2).Switch = "AUTOSAME"
                .Item(3).DisplayName = "PoolSame"
                .Item(3).Switch = "POOLSAME"
            End With

            ' IsRequired marks mode as the one value that must be supplied for this command.
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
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
