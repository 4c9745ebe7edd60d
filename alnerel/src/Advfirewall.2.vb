''' <summary>
''' Builds the menu for the advfirewall context of netsh as eleven command items, listed
''' alphabetically by display name and all at syntax position 3. Most items take a child collection
''' from their own Initialize...Data function, so calling this builds the whole tree below it at
''' once. Only the selected item's data is extracted, and nothing is selected at the start (index
''' -1). Dump and Help have no children and are marked to execute on double-click.
''' </summary>
Module Advfirewall

    Function InitializeNetshadvfirewallData() As MyCommandItemCollection

        ' Assigning Nothing starts from a default collection, so Item has no array until the first
        ' ReDim Preserve below and any flag not set here keeps its default.
        InitializeNetshadvfirewallData = Nothing
        InitializeNetshadvfirewallData.ExtractDataOfSelectedItemOnly = True
        InitializeNetshadvfirewallData.CurrentlySelectedItemIndex = -1

        With InitializeNetshadvfirewallData

            'Setup commands:
            Dim i As Integer = -1
            ' Every item at this level shares position 3; the Show builder uses 4 for its items,
            ' one step deeper.
            Dim DefSyntaxPos As Integer = 3
            'Deselect every other item as soon as the user selects
            'one item:

            i += 1
            ' ReDim Preserve grows the array by one slot and keeps the earlier items, and i is
            ' always the new last index, so the block being written fills .Item(i).
            ReDim Preserve .Item(0 To i)
            .Item(i).DisplayName = "Conn security"
            .Item(i).FullName = "Connection Security"
            .Item(i).SyntaxPosition = DefSyntaxPos
            .Item(i).Switch = "consec"
            ' Index mirrors the array position, so moving a block changes it: Dump is 1 only
            ' because it follows Conn security.
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeAdvfirewallConSecData()

            i += 1
            ReDim Preserve .Item(0 To i)
            .Item(i).DisplayName = "Dump"
            .Item(i).SyntaxPosition = DefSyntaxPos
            .Item(i).Switch = "dump"
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True

            i += 1
            ReDim Preserve .Item(0 To i)
            .Item(i).DisplayName = "Export policy"
            .Item(i).Description = "Export the current policy to file"
            .Item(i).SyntaxPosition = DefSyntaxPos
            .Item(i).Switch = "export"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeAdvfirewallExportData()

            i += 1
            ReDim Preserve .Item(0 To i)
            .Item(i).DisplayName = "Firewall"
            .Item(i).SyntaxPosition = DefSyntaxPos
            .Item(i).Switch = "firewall"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeAdvfirewallFirewallData()

            i += 1
            ReDim Preserve .Item(0 To i)
            .Item(i).DisplayName = "Help"
            .Item(i).SyntaxPosition = DefSyntaxPos
            .Item(i).Switch = "help"
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True

            i += 1
            ReDim Preserve .Item(0 To i)
            .Item(i).DisplayName = "Import policy"
            .Item(i).Description = "Import policy from file"
            .Item(i).SyntaxPosition = DefSyntaxPos
            .Item(i).Switch = "import"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeAdvfirewallImportData()

            i += 1
            ReDim Preserve .Item(0 To i)
            .Item(i).DisplayName = "Main Mode"
            .Item(i).SyntaxPosition = DefSyntaxPos
            .Item(i).Switch = "mainmode"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeAdvfirewallMainModeData()

            i += 1
            ReDim Preserve .Item(0 To i)
            .Item(i).DisplayName = "Monitor"
            .Item(i).SyntaxPosition = DefSyntaxPos
            .Item(i).Switch = "monitor"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeAdvfirewallMonitorData()

            i += 1
            ReDim Preserve .Item(0 To i)
            .Item(i).DisplayName = "Reset policy"
            .Item(i).Description = "Restore the Windows Firewall with Advanced Security policy to the default policy"
            .Item(i).SyntaxPosition = DefSyntaxPos
            .Item(i).Switch = "reset"
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True
            ' Reset is the one item here that both executes on double-click and carries a
            ' sub-options collection.
            .Item(i).SubCommandsCollection = InitializeAdvfirewallResetData()

            i += 1
            ReDim Preserve .Item(0 To i)
            .Item(i).DisplayName = "Set"
            .Item(i).SyntaxPosition = DefSyntaxPos
            .Item(i).Switch = "set"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeAdvfirewallSetData()

            i += 1
            ReDim Preserve .Item(0 To i)
            .Item(i).DisplayName = "Show"
            .Item(i).SyntaxPosition = DefSyntaxPos
            .Item(i).Switch = "show"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeAdvfirewallShowData()

            ' i holds the last index used, so Count is one more: eleven blocks leave i at 10 and
            ' give Count 11, with no edit needed here when blocks are added or removed.
            .Count = i + 1

        End With 'InitializeNetshadvfirewall

    End Function

End Module
