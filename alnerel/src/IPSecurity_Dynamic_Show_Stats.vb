' Builds and returns the leaf parameter list for the Show Stats command, filled directly in the
' function's implicit return value: a Type choice of all, IKE or IPsec, plus a Help entry.
Option Explicit On
Option Infer Off

Module IPSecurity_Dynamic_Show_Stats

    Public Function InitializeNetshIPSecurityDynamicShowStatsData() As MyCommandItemCollection
        With InitializeNetshIPSecurityDynamicShowStatsData

            ' Upper bound 1 gives the two slots counted below.
            ReDim .Item(1)
            .Count = 2
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh IPSecurity Dynamic Show Stats"

            .Item(0).Index = 0
            .Item(0).DisplayName = "Type"
            .Item(0).Switch = "type="
            .Item(0).InputControlType = Declarations.InputControlTypeEnum.TextAndComboBox
            .Item(0).AutoQuote = True
            ' Three combo choices, and Count 3 has to match this bound.
            ReDim .Item(0).ComboBoxItems.Item(2)
            .Item(0).ComboBoxItems.Count = 3
            .Item(0).ComboBoxItems.Item(0).DisplayName = "All"
            .Item(0).ComboBoxItems.Item(0).Switch = "all"
            .Item(0).ComboBoxItems.Item(1).DisplayName = "IKE"
            .Item(0).ComboBoxItems.Item(1).Switch = "ike"
            .Item(0).ComboBoxItems.Item(2).DisplayName = "IPSec"
            .Item(0).ComboBoxItems.Item(2).Switch = "ipsec"
            .Item(0).ConcatenateTextValueToPrevText = True
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(0).SyntaxPosition = 7


            .Item(1).Index = 1
            .Item(1).DisplayName = "Help"
            .Item(1).Switch = "?"
            .Item(1).ExecuteOnDBLClick = True
            .Item(1).PermanentBgColor = globalHelpItemBackgroundColoR_
            .Item(1).IsHelpItem = True
            ' Help sits at SyntaxPosition 9, leaving 8 unused, and carries the help background
            ' colour and flag.
            .Item(1).SyntaxPosition = 9

        End With

        Return InitializeNetshIPSecurityDynamicShowStatsData

    End Function

End Module
