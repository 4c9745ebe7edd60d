' Builds the eleven subcommands of the IPsec dynamic Show level in a local collection, then stores
' it as the children of the Show entry (slot 4) in the tree list that
' InitializeNetshIPSecurityDynamicData has already sized. Most entries take their own child
' collection from a sibling module's initializer; Config and Help have none. The parameter levels
' below, such as Rule and Stats, are marked as branch ends, while this level sets
' ExtractDataOfSelectedItemOnly to True.
Option Explicit On
Option Infer Off

Module IPSecurity_Dynamic_Show

    Public Function InitializeNetshIPSecurityDynamicShowData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' The list is built locally and only attached to the tree by the single assignment after
        ' the With block.
        Dim myCommandItemCollection_ As MyCommandItemCollection
        With myCommandItemCollection_

            ' Upper bound 10 gives 11 slots, matching Count, and every index from 0 to 10 is
            ' filled below.
            ReDim .Item(10)
            .Count = 11
            .ExtractDataOfSelectedItemOnly = True
            ' -1 matches no slot, so nothing starts selected.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh IPSecurity Dynamic Show"

            .Item(0).DisplayName = "All"
            .Item(0).FullName = "Policies, Filters, SAs, and Statistics"
            .Item(0).Switch = "all"
            ' Every entry at this level uses SyntaxPosition 6, one more than the 5 used by the
            ' Dynamic level above it.
            .Item(0).SyntaxPosition = 6
            .Item(0).Index = 0
            ' Double-click execution is set on All, Config, MM SAS, QM SAS, Rule, Statistics and
            ' Help, but not on the four filter and policy entries.
            .Item(0).ExecuteOnDBLClick = True
            .Item(0).SubCommandsCollection = IPSecurity_Dynamic_Show_All.InitializeNetshIPSecurityDynamicShowAllData

            .Item(1).DisplayName = "Config"
            .Item(1).FullName = "IPsec Configuration"
            .Item(1).Switch = "config"
            .Item(1).SyntaxPosition = 6
            .Item(1).Index = 1
            .Item(1).ExecuteOnDBLClick = True

            .Item(2).DisplayName = "MM filter"
            .Item(2).FullName = "Main Mode Filter Details"
            .Item(2).Switch = "mmfilter"
            .Item(2).SyntaxPosition = 6
            .Item(2).Index = 2
            .Item(2).SubCommandsCollection = IPSecurity_Dynamic_Show_MMFilter.InitializeNetshIPSecurityDynamicShowMMFilterData

            .Item(3).DisplayName = "MM policy"
            .Item(3).FullName = "Main Mode Policy Details"
            .Item(3).Switch = "mmpolicy"
            .Item(3).SyntaxPosition = 6
            .Item(3).Index = 3
            .Item(3).SubCommandsCollection = IPSecurity_Dynamic_Show_MMPolicy.InitializeNetshIPSecurityDynamicShowMMPolicyData

            .Item(4).DisplayName = "MM SAS"
            .Item(4).FullName = "Main Mode Security Associations"
            .Item(4).Switch = "mmsas"
            .Item(4).SyntaxPosition = 6
            .Item(4).Index = 4
            .Item(4).ExecuteOnDBLClick = True
            .Item(4).SubCommandsCollection = IPSecurity_Dynamic_Show_MMSAS.InitializeNetshIPSecurityDynamicShowMMSASData

            .Item(5).DisplayName = "QM filter"
            .Item(5).FullName = "Quick Mode Filter Details"
            .Item(5).Switch = "qmfilter"
            .Item(5).SyntaxPosition = 6
            .Item(5).Index = 5
            .Item(5).SubCommandsCollection = IPSecurity_Dynamic_Show_QMFilter.InitializeNetshIPSecurityDynamicShowQMFilterData

            .Item(6).DisplayName = "QM policy"
            .Item(6).FullName = "Quick Mode Policy Details"
            .Item(6).Switch = "qmpolicy"
            .Item(6).SyntaxPosition = 6
            .Item(6).Index = 6
            .Item(6).SubCommandsCollection = IPSecurity_Dynamic_Show_QMPolicy.InitializeNetshIPSecurityDynamicShowQMPolicyData

            .Item(7).DisplayName = "QM SAS"
            .Item(7).FullName = "Quick Mode Security Associations"
            .Item(7).Switch = "qmsas"
            .Item(7).SyntaxPosition = 6
            .Item(7).Index = 7
            .Item(7).ExecuteOnDBLClick = True
            .Item(7).SubCommandsCollection = IPSecurity_Dynamic_Show_QMSAS.InitializeNetshIPSecurityDynamicShowQMSASData()

            .Item(8).DisplayName = "Rule"
            .Item(8).FullName = "Rule Details"
            .Item(8).Switch = "rule"
            .Item(8).SyntaxPosition = 6
            .Item(8).Index = 8
            .Item(8).ExecuteOnDBLClick = True
            .Item(8).SubCommandsCollection = IPSecurity_Dynamic_Show_Rule.InitializeNetshIPSecurityDynamicShowRuleData

            .Item(9).DisplayName = "Statistics"
            .Item(9).FullName = "IPsec and IKE Statistics"
            .Item(9).Switch = "stats"
            .Item(9).SyntaxPosition = 6
            .Item(9).Index = 9
            .Item(9).ExecuteOnDBLClick = True
            .Item(9).SubCommandsCollection = IPSecurity_Dynamic_Show_Stats.InitializeNetshIPSecurityDynamicShowStatsData

            .Item(10).DisplayName = "Help"
            .Item(10).Switch = "?"
            .Item(10).SyntaxPosition = 6
            .Item(10).Index = 10
            .Item(10).ExecuteOnDBLClick = True


        End With

        ' Slot 4 of the Dynamic list is the Show entry. This path exists only after that list's
        ' ReDim, which is why the Dynamic initializer calls this function after sizing its array.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection = myCommandItemCollection_
    End Function

End Module
