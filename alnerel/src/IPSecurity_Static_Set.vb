''' <summary>
''' Builds and returns the eight-entry menu for the IPSecurity static Set command. Every entry
''' except Help gets its child collection from another initializer during this call, so one call
''' builds the whole Set tree at once. That includes the FilterAction, FilterList, Policy, Rule and
''' Store collections shown alongside. The parent is flagged to extract data from the selected entry
''' only, while those five child collections each mark themselves as the end of a branch.
''' </summary>
Module IPSecurity_Static_Set
    Public Function InitializeNetshIPSecurityStaticSetData() As MyCommandItemCollection
        Dim sRetVal As New MyCommandItemCollection
        ' Slots 0 to 7 give eight entries, matching the Count of 8 set next. Adding an entry means
        ' raising both the upper bound and Count together.
        ReDim sRetVal.Item(0 To 7)

        sRetVal.Count = 8
        sRetVal.ExtractDataOfSelectedItemOnly = True
        sRetVal.CurrentlySelectedItemIndex = -1 'set to nontriggering integer
        sRetVal.ParentName = "Netsh IPSecurity Static Set"

        sRetVal.Item(0).DisplayName = "Default rule"
        sRetVal.Item(0).FullName = "Default Response Rule"
        sRetVal.Item(0).Switch = "defaultrule"
        ' All eight entries use SyntaxPosition 6. The items in the attached child collections
        ' number upward from 7.
        sRetVal.Item(0).SyntaxPosition = 6
        ' Index repeats the array subscript used on these lines, so the two must stay equal
        ' whenever entries are reordered.
        sRetVal.Item(0).Index = 0
        sRetVal.Item(0).SubCommandsCollection = InitializeNetshIPSecurityStaticSetDefaultRuleData()

        sRetVal.Item(1).DisplayName = "Filter action"
        sRetVal.Item(1).Switch = "filteraction"
        sRetVal.Item(1).SyntaxPosition = 6
        sRetVal.Item(1).Index = 1
        sRetVal.Item(1).SubCommandsCollection = InitializeNetshIPSecurityStaticSetFilterActionData()

        sRetVal.Item(2).DisplayName = "Filter list"
        sRetVal.Item(2).Switch = "filterlist"
        sRetVal.Item(2).SyntaxPosition = 6
        sRetVal.Item(2).Index = 2
        sRetVal.Item(2).SubCommandsCollection = InitializeNetshIPSecurityStaticSetFilterListData()

        sRetVal.Item(3).DisplayName = "Policy"
        sRetVal.Item(3).Switch = "policy"
        sRetVal.Item(3).SyntaxPosition = 6
        sRetVal.Item(3).Index = 3
        sRetVal.Item(3).SubCommandsCollection = InitializeNetshIPSecurityStaticSetPolicyData()

        sRetVal.Item(4).DisplayName = "Rule"
        sRetVal.Item(4).Switch = "rule"
        sRetVal.Item(4).SyntaxPosition = 6
        sRetVal.Item(4).Index = 4
        sRetVal.Item(4).SubCommandsCollection = InitializeNetshIPSecurityStaticSetRuleData()

        sRetVal.Item(5).DisplayName = "Store"
        sRetVal.Item(5).FullName = "Current Policy Store"
        sRetVal.Item(5).Switch = "store"
        sRetVal.Item(5).SyntaxPosition = 6
        sRetVal.Item(5).Index = 5
        sRetVal.Item(5).SubCommandsCollection = InitializeNetshIPSecurityStaticSetStoreData()

        ' Help is the only entry here with no SubCommandsCollection. It is flagged to execute on
        ' double-click instead of opening a sub-list.
        sRetVal.Item(6).DisplayName = "Help"
        sRetVal.Item(6).Switch = "?"
        sRetVal.Item(6).SyntaxPosition = 6
        sRetVal.Item(6).Index = 6
        sRetVal.Item(6).ExecuteOnDBLClick = True

        sRetVal.Item(7).DisplayName = "Batch"
        sRetVal.Item(7).FullName = "Batch Update Mode"
        sRetVal.Item(7).Switch = "batch"
        sRetVal.Item(7).SyntaxPosition = 6
        sRetVal.Item(7).Index = 7
        sRetVal.Item(7).SubCommandsCollection = InitializeNetshIPSecurityStaticSetBatchData()

        Return sRetVal
    End Function

End Module
