' Builds the leaf parameter level for IPX set negotiation: a required mode combo box with Allow
' and Deny, plus a help entry. The shape matches the access level: end of branch, no preselected
' item, value at position 7 and help at 8.
Option Strict Off
Option Explicit On

Module RemoteAccess_IPX_Set_Negotiation

Public Function InitializeNetshRemoteAccessIPXSetNegotiationData() As MyCommandItemCollection

    With InitializeNetshRemoteAccessIPXSetNegotiationData

        .Count = 2
        ' Two slots, indices 0 and 1, to match Count = 2.
        ReDim .Item(1)

        .ExtractDataOfSelectedItemOnly = False
        .IsEndOfBranch = True
        .CurrentlySelectedItemIndex = -1

        .ParentName = "Netsh RemoteAccess ipx Set negotiation"

        With .Item(0)
            .Index = 0
            '        negotiation [allow | deny]
            .DisplayName = "Mode"
            .Switch = "mode="
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True

            ' Labels are mixed case while the switch texts are upper case, e.g. choosing Deny
            ' supplies DENY.
            With .ComboBoxItems
                .Count = 2
                ReDim .Item(.Count - 1)
                .Item(0).DisplayName = "Allow"
                .Item(0).Switch = "ALLOW"
                .Item(1).DisplayName = "Deny"
                .Item(1).Switch = "DENY"
            End With

            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With

        ' IsHelpItem and the help colour set this entry apart from the value entry. Its /? switch
        ' differs from the ? used in the parent command level.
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
