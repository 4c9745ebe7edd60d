' Builds the six-entry menu of main-mode rule commands. The entries are siblings that all sit at
' syntax position 4. The add, delete, set and show entries each hold a child collection, built by
' calling the matching module's initializer. That means the whole subtree is constructed as soon
' as this function runs. Dump and help hold no child collection and are flagged to execute on
' double-click instead.
Option Explicit On
Option Strict On

Module Advfirewall_MainMode
    Function InitializeAdvfirewallMainModeData() As MyCommandItemCollection
        ' Unlike the leaf collections, which set this False, this level is flagged for the
        ' selected entry only; -1 means no entry is selected yet.
        InitializeAdvfirewallMainModeData.ExtractDataOfSelectedItemOnly = True
        InitializeAdvfirewallMainModeData.CurrentlySelectedItemIndex = -1
        ' icount is raised before each entry, so indices run 0 to 5 and match the array slots.
        ' scount never changes, so every entry shares position 4.
        Dim icount As Integer = -1
        Dim scount As Integer = 4


        icount += 1
        ' Preserve keeps the entries already written while the array grows by one slot; without
        ' it, each ReDim would wipe the earlier entries.
        ReDim Preserve InitializeAdvfirewallMainModeData.Item(icount)
        InitializeAdvfirewallMainModeData.Item(icount).DisplayName = "Add rule"
        InitializeAdvfirewallMainModeData.Item(icount).SyntaxPosition = scount
        InitializeAdvfirewallMainModeData.Item(icount).Switch = "add rule"
        InitializeAdvfirewallMainModeData.Item(icount).Index = icount
        ' The child initializer runs here, and its finished collection is stored in this entry.
        InitializeAdvfirewallMainModeData.Item(icount).SubCommandsCollection = Advfirewall_MainMode_AddRule.InitializeAdvfirewallMainModeAddRuleData

        icount += 1
        ReDim Preserve InitializeAdvfirewallMainModeData.Item(icount)
        InitializeAdvfirewallMainModeData.Item(icount).DisplayName = "Delete rule(s)"
        InitializeAdvfirewallMainModeData.Item(icount).SyntaxPosition = scount
        InitializeAdvfirewallMainModeData.Item(icount).Switch = "delete rule"
        InitializeAdvfirewallMainModeData.Item(icount).Index = icount
        InitializeAdvfirewallMainModeData.Item(icount).SubCommandsCollection = Advfirewall_MainMode_DeleteRule.InitializeAdvfirewallMainModeDeleteRuleData

        icount += 1
        ReDim Preserve InitializeAdvfirewallMainModeData.Item(icount)
        InitializeAdvfirewallMainModeData.Item(icount).DisplayName = "Dump"
        InitializeAdvfirewallMainModeData.Item(icount).SyntaxPosition = scount
        InitializeAdvfirewallMainModeData.Item(icount).Switch = "dump"
        InitializeAdvfirewallMainModeData.Item(icount).Index = icount
        ' Dump has no child collection, so double-clicking it is the way it is run.
        InitializeAdvfirewallMainModeData.Item(icount).ExecuteOnDBLClick = True


        icount += 1
        ReDim Preserve InitializeAdvfirewallMainModeData.Item(icount)
        InitializeAdvfirewallMainModeData.Item(icount).DisplayName = "Help"
        InitializeAdvfirewallMainModeData.Item(icount).SyntaxPosition = scount
        InitializeAdvfirewallMainModeData.Item(icount).Switch = "help"
        InitializeAdvfirewallMainModeData.Item(icount).Index = icount
        InitializeAdvfirewallMainModeData.Item(icount).ExecuteOnDBLClick = True

        icount += 1
        ReDim Preserve InitializeAdvfirewallMainModeData.Item(icount)
        InitializeAdvfirewallMainModeData.Item(icount).DisplayName = "Set rule"
        InitializeAdvfirewallMainModeData.Item(icount).SyntaxPosition = scount
        InitializeAdvfirewallMainModeData.Item(icount).Switch = "set rule"
        InitializeAdvfirewallMainModeData.Item(icount).Index = icount
        InitializeAdvfirewallMainModeData.Item(icount).SubCommandsCollection = Advfirewall_MainMode_SetRule.InitializeAdvfirewallMainModeSetRuleData

        icount += 1
        ReDim Preserve InitializeAdvfirewallMainModeData.Item(icount)
        InitializeAdvfirewallMainModeData.Item(icount).DisplayName = "Show rule"
        InitializeAdvfirewallMainModeData.Item(icount).SyntaxPosition = scount
        InitializeAdvfirewallMainModeData.Item(icount).Switch = "show rule"
        InitializeAdvfirewallMainModeData.Item(icount).Index = icount
        InitializeAdvfirewallMainModeData.Item(icount).SubCommandsCollection =
            Advfirewall_MainMode_ShowRule.InitializeAdvfirewallMainModeShowRuleData

        ' Count = 5 + 1 = 6, the number of filled slots; keep it in step if entries are added or
        ' removed.
        InitializeAdvfirewallMainModeData.Count = icount + 1
    End Function
End Module
