' Builds the menu level that lists the five object types netsh ipsecurity static add can create,
' plus a help entry, as one MyCommandItemCollection. Each object entry gets its
' SubCommandsCollection by calling the builder in the matching module, so one call here builds the
' whole add tree at once, and those builders need no earlier setup. Every entry here has
' SyntaxPosition 6, one below the 7 at which the parameters of each child collection begin.
Option Explicit On 

Friend Module IPSecurity_Static_Add

    Public Function InitializeNetshIPSecurityStaticAddData() As MyCommandItemCollection

        ' ReDim with upper bound 5 makes six slots, 0 through 5, matching the Count of 6 set next;
        ' adding an entry means raising both and giving it the next Index.
        ReDim InitializeNetshIPSecurityStaticAddData.Item(5)
        InitializeNetshIPSecurityStaticAddData.Count = 6
        ' True here, while every child collection sets it False; the -1 on the next line lies
        ' outside 0 to 5, so no entry starts out selected.
        InitializeNetshIPSecurityStaticAddData.ExtractDataOfSelectedItemOnly = True
        InitializeNetshIPSecurityStaticAddData.CurrentlySelectedItemIndex = -1
        InitializeNetshIPSecurityStaticAddData.ParentName = "Netsh IPSecurity Static Add"


        InitializeNetshIPSecurityStaticAddData.Item(0).DisplayName = "Filter"
        InitializeNetshIPSecurityStaticAddData.Item(0).Switch = "filter"
        InitializeNetshIPSecurityStaticAddData.Item(0).SyntaxPosition = 6
        InitializeNetshIPSecurityStaticAddData.Item(0).Index = 0
        InitializeNetshIPSecurityStaticAddData.Item(0).SubCommandsCollection = InitializeNetshIPSecurityStaticAddFilterData()

        InitializeNetshIPSecurityStaticAddData.Item(1).DisplayName = "Filter aciton"
        InitializeNetshIPSecurityStaticAddData.Item(1).Switch = "filteraction"
        InitializeNetshIPSecurityStaticAddData.Item(1).SyntaxPosition = 6
        InitializeNetshIPSecurityStaticAddData.Item(1).Index = 1
        InitializeNetshIPSecurityStaticAddData.Item(1).SubCommandsCollection = InitializeNetshIPSecurityStaticAddFilterActionData()

        InitializeNetshIPSecurityStaticAddData.Item(2).DisplayName = "Filter list"
        InitializeNetshIPSecurityStaticAddData.Item(2).Switch = "filterlist"
        InitializeNetshIPSecurityStaticAddData.Item(2).SyntaxPosition = 6
        InitializeNetshIPSecurityStaticAddData.Item(2).Index = 2
        InitializeNetshIPSecurityStaticAddData.Item(2).SubCommandsCollection = InitializeNetshIPSecurityStaticAddFilterListData()

        InitializeNetshIPSecurityStaticAddData.Item(3).DisplayName = "Policy"
        InitializeNetshIPSecurityStaticAddData.Item(3).Switch = "policy"
        InitializeNetshIPSecurityStaticAddData.Item(3).SyntaxPosition = 6
        InitializeNetshIPSecurityStaticAddData.Item(3).Index = 3
        InitializeNetshIPSecurityStaticAddData.Item(3).SubCommandsCollection = InitializeNetshIPSecurityStaticAddPolicyData()

        InitializeNetshIPSecurityStaticAddData.Item(4).DisplayName = "Rule"
        InitializeNetshIPSecurityStaticAddData.Item(4).Switch = "rule"
        InitializeNetshIPSecurityStaticAddData.Item(4).SyntaxPosition = 6
        InitializeNetshIPSecurityStaticAddData.Item(4).Index = 4
        InitializeNetshIPSecurityStaticAddData.Item(4).SubCommandsCollection = InitializeNetshIPSecurityStaticAddRuleData()

        ' Help is the only entry with no SubCommandsCollection and relies on ExecuteOnDBLClick
        ' instead.
        InitializeNetshIPSecurityStaticAddData.Item(5).DisplayName = "Help"
        InitializeNetshIPSecurityStaticAddData.Item(5).Switch = "?"
        InitializeNetshIPSecurityStaticAddData.Item(5).SyntaxPosition = 6
        InitializeNetshIPSecurityStaticAddData.Item(5).Index = 5
        InitializeNetshIPSecurityStaticAddData.Item(5).ExecuteOnDBLClick = True
    End Function

End Module
