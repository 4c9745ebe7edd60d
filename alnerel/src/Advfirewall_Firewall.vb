' Builds the six rule-level commands for the advfirewall firewall context as one
' MyCommandItemCollection, each with a display name and a switch string. Add, delete, set and show
' entries get a nested collection from their own initializer, so calling this builds those
' subtrees too. Dump and Help are instead marked to run on double-click. All entries share one
' syntax position, so they are alternatives for a single slot.
Imports System.Data

Module Advfirewall_Firewall

    Public Function InitializeAdvfirewallFirewallData() As MyCommandItemCollection
        Dim myCmdCollection As New MyCommandItemCollection

        myCmdCollection.ExtractDataOfSelectedItemOnly = True
        ' -1 marks that nothing is selected yet; valid selections are the array indexes 0 to 5
        ' filled below.
        myCmdCollection.CurrentlySelectedItemIndex = -1

        Dim x As Integer = -1
        ' Every entry gets this same position, 4, because y is never incremented in this function.
        Dim y As Integer = 4

        x += 1
        ' ReDim Preserve grows the array by one slot and keeps the earlier entries; Index is then
        ' set to match that slot.
        ReDim Preserve myCmdCollection.Item(x)
        myCmdCollection.Item(x).DisplayName = "Add rule"
        myCmdCollection.Item(x).SyntaxPosition = y
        myCmdCollection.Item(x).Switch = "add rule"
        myCmdCollection.Item(x).Index = x
        myCmdCollection.Item(x).SubCommandsCollection = Advfirewall_Firewall_AddRule.InitializeAdvfirewallFirewallAddRuleData


        x += 1
        ReDim Preserve myCmdCollection.Item(x)
        myCmdCollection.Item(x).DisplayName = "Delete rule"
        myCmdCollection.Item(x).SyntaxPosition = y
        myCmdCollection.Item(x).Switch = "delete rule"
        myCmdCollection.Item(x).Index = x
        myCmdCollection.Item(x).SubCommandsCollection = Advfirewall_Firewall_DeleteRule.InitializeAdvfirewallFirewallDeleteRuleData


        x += 1
        ReDim Preserve myCmdCollection.Item(x)
        myCmdCollection.Item(x).DisplayName = "Dump"
        myCmdCollection.Item(x).SyntaxPosition = y
        myCmdCollection.Item(x).Switch = "dump"
        myCmdCollection.Item(x).Index = x
        myCmdCollection.Item(x).ExecuteOnDBLClick = True

        x += 1
        ReDim Preserve myCmdCollection.Item(x)
        myCmdCollection.Item(x).DisplayName = "Help"
        myCmdCollection.Item(x).SyntaxPosition = y
        myCmdCollection.Item(x).Switch = "help"
        myCmdCollection.Item(x).Index = x
        myCmdCollection.Item(x).ExecuteOnDBLClick = True

        x += 1
        ReDim Preserve myCmdCollection.Item(x)
        myCmdCollection.Item(x).DisplayName = "Set rule"
        myCmdCollection.Item(x).SyntaxPosition = y
        myCmdCollection.Item(x).Switch = "set rule"
        myCmdCollection.Item(x).Index = x
        myCmdCollection.Item(x).SubCommandsCollection = Advfirewall_Firewall_SetRule.InitializeAdvfirewallFirewallSetRuleData


        x += 1
        ReDim Preserve myCmdCollection.Item(x)
        myCmdCollection.Item(x).DisplayName = "Show rule"
        myCmdCollection.Item(x).SyntaxPosition = y
        myCmdCollection.Item(x).Switch = "show rule"
        myCmdCollection.Item(x).Index = x
        myCmdCollection.Item(x).SubCommandsCollection = Advfirewall_ConSec_ShowRule.InitializeAdvfirewallConSecShowRuleData

        ' x holds the last used index, so six entries leave x at 5 and Count at 6.
        myCmdCollection.Count = x + 1

        Return myCmdCollection
    End Function
End Module
