''' <summary>
''' Builds the connection security command list: six alternative verbs (add rule, delete rule, dump,
''' help, set rule, show rule), each given the same syntax position 4 and its switch text. The four
''' rule verbs take their parameter lists from the matching Initialize...Data functions in other
''' modules. Dump and help get no parameter list and are marked to run on double-click instead. The
''' list is grown one slot at a time, and its Count is set once every entry is in place.
''' </summary>
Module Advfirewall_ConSec
    Public Function InitializeAdvfirewallConSecData() As MyCommandItemCollection
        InitializeAdvfirewallConSecData = Nothing
        With InitializeAdvfirewallConSecData
            ' Set True here, while the show rule parameter list sets False; these entries are
            ' verbs to pick from, not parameters to combine.
            .ExtractDataOfSelectedItemOnly = True
            ' -1 means no entry is selected yet; valid indices run from 0 to Count-1.
            .CurrentlySelectedItemIndex = -1
            ' Starts at -1 so the first increment gives slot 0; after six entries it is 5, and
            ' Count is set to 6.
            Dim itemIndex As Integer = -1
            Dim synPosition As Integer = 4
            '+++++++++
            itemIndex += 1
            ' ReDim Preserve grows the array by one slot and keeps the entries already filled;
            ' without Preserve they would be cleared.
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex).DisplayName = "Add rule"
            .Item(itemIndex).SyntaxPosition = synPosition
            .Item(itemIndex).Switch = "add rule"
            .Item(itemIndex).Index = itemIndex
            ' The sub-list is built right away, so building this list also builds the whole
            ' add-rule parameter list.
            .Item(itemIndex).SubCommandsCollection = Advfirewall_ConSec_AddRule.InitializeAdvfirewallConSecAddRuleData()
            '+++++++++
            itemIndex += 1
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex).DisplayName = "Delete rule"
            .Item(itemIndex).SyntaxPosition = synPosition
            .Item(itemIndex).Switch = "delete rule"
            .Item(itemIndex).Index = itemIndex
            .Item(itemIndex).SubCommandsCollection = Advfirewall_ConSec_DeleteRule.InitializeAdvfirewallConSecDeleteRuleData()
            '+++++++++
            itemIndex += 1
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex).DisplayName = "Dump"
            .Item(itemIndex).SyntaxPosition = synPosition
            .Item(itemIndex).Switch = "dump"
            .Item(itemIndex).Index = itemIndex
            ' No SubCommandsCollection is assigned, so this verb has no parameters of its own.
            .Item(itemIndex).ExecuteOnDBLClick = True
            '+++++++++
            itemIndex += 1
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex).DisplayName = "Help"
            .Item(itemIndex).SyntaxPosition = synPosition
            .Item(itemIndex).Switch = "help"
            .Item(itemIndex).Index = itemIndex
            .Item(itemIndex).ExecuteOnDBLClick = True
            '+++++++++
            itemIndex += 1
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex).DisplayName = "Set rule"
            .Item(itemIndex).SyntaxPosition = synPosition
            .Item(itemIndex).Switch = "set rule"
            .Item(itemIndex).Index = itemIndex
            .Item(itemIndex).SubCommandsCollection = Advfirewall_ConSec_SetRule.InitializeAdvfirewallConSecSetRuleData()
            '+++++++++
            itemIndex += 1
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex).DisplayName = "Show rule"
            .Item(itemIndex).SyntaxPosition = synPosition
            .Item(itemIndex).Switch = "show rule"
            .Item(itemIndex).Index = itemIndex
            .Item(itemIndex).SubCommandsCollection = Advfirewall_ConSec_ShowRule.InitializeAdvfirewallConSecShowRuleData()
            '+++++++++
            .Count = itemIndex + 1
        End With
    End Function
End Module
