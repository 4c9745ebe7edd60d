''' <summary>
''' Builds the menu data for the IPSec static "show" level: one collection of eight command items,
''' each holding a display name, a command switch and a syntax position. Six of the items take their
''' parameter sets from the builder functions in the sibling modules; those functions return
''' end-of-branch collections. The parent collection sets ExtractDataOfSelectedItemOnly and starts
''' with CurrentlySelectedItemIndex at -1.
''' </summary>
Module IPSecurity_Static_Show
    Public Function InitializeNetshIPSecurityStaticShowData() As MyCommandItemCollection

        ' The With block fills the function's implicit return value, so every assignment below is
        ' what callers receive.
        With InitializeNetshIPSecurityStaticShowData
            ' Bound 7 gives eight slots (0–7), which must agree with Count and with each item's
            ' Index; adding an item means raising all three.
            .Item = New MyCommandItem(7) {} '' REDIM to equals the command count minus 1 
            .Count = 8          '' Currently we have #8 items within this COMMAND COLLECTION...Please change this info when adding more command items.
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh IPSecurity Static Show"   '' Please set the name of the parent Command Item of this data for EM's string syntax value...Otherwise configure it as SELF.
            ' All eight items share SyntaxPosition 6, so they compete for the same slot in the
            ' command string; the child builders start their parameters at 7.
            With .Item(0)
                .DisplayName = "All"
                .FullName = "All Policies and Related Information"
                .Switch = "all"
                .SyntaxPosition = 6
                .Index = 0
                .ExecuteOnDBLClick = True
                .IsLeaf = True
                ' Although flagged as a leaf and run on double-click, this item still gets a child
                ' collection of format and wide parameters.
                .SubCommandsCollection = InitializeNetshIPSecurityStaticShowAllData()
            End With

            With .Item(1)
                .DisplayName = "Filter action"
                .FullName = "Filter Action Details"
                .Switch = "filteraction"
                .SyntaxPosition = 6
                .Index = 1
                .SubCommandsCollection = InitializeNetshIPSecurityStaticShowFilterActionData()
            End With

            With .Item(2)
                .DisplayName = "Filter list"
                .FullName = "Filter List Details"
                .Switch = "filterlist"
                .SyntaxPosition = 6
                .Index = 2
                .SubCommandsCollection = InitializeNetshIPSecurityStaticShowFilterListData()
            End With

            With .Item(3)
                .DisplayName = "GPO assign pol"
                .FullName = "GPO Assigned Policy"
                .Switch = "gpoassignedpolicy"
                .SyntaxPosition = 6
                .Index = 3
                .ExecuteOnDBLClick = True
                .IsLeaf = True
                .SubCommandsCollection = InitializeNetshIPSecurityStaticShowGPOAssignedPolicyData()
            End With

            With .Item(4)
                .DisplayName = "Policy"
                .FullName = "Policy Details"
                .Switch = "policy"
                .SyntaxPosition = 6
                .Index = 4
                .SubCommandsCollection = InitializeNetshIPSecurityStaticShowPolicyData()
            End With

            With .Item(5)
                .DisplayName = "Rule"
                .FullName = "Rule Details"
                .Switch = "rule"
                .SyntaxPosition = 6
                .Index = 5
                .SubCommandsCollection = InitializeNetshIPSecurityStaticShowRuleData()
            End With

            ' Help and Store get no SubCommandsCollection, so they add no parameters of their own.
            With .Item(6)
                .DisplayName = "Help"
                .Switch = "?"
                .SyntaxPosition = 6
                .Index = 6
                .ExecuteOnDBLClick = True
            End With

            With .Item(7)
                .DisplayName = "Store"
                .FullName = "Current Policy Store"
                .Switch = "store"
                .SyntaxPosition = 6
                .Index = 7
                .ExecuteOnDBLClick = True
            End With

        End With


    End Function

End Module
