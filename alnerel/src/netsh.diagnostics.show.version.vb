Module Diagnostics_Show_Version

    ''' <summary>
    ''' Fills slot 14 under the show sub-commands with the "show version" options. The index path
    ''' must match where the parent tree built this node.
    ''' </summary>
    Public Function InitializeNetshDiagnosticsShowVersionData( _
        ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' ********************************************************
        ' netsh diagnostics show version [[/v] | [/p]]
        ' ********************************************************
        ' Available in version NT 5.2 and later.
        ' Displays the version numbers associated with the key Microsoft files 
        ' on the system, as discovered by the diagnostics tool.
        ' [[/v] | [/p]] 
        ' /v displays the output in verbose mode. 
        ' /p displays only those fields with values. If neither /v nor /p is 
        ' specified the /v is assumed.
        ' ********************************************************
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection. _
            Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(14).SubCommandsCollection.Count = 2
        ' Bound 1 gives two slots, equal to the Count of 2 above, so keep them in step when adding
        ' an option. Without Preserve, earlier items are dropped.
        ReDim Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection. _
            Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(14).SubCommandsCollection.Item(1)
        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection. _
            Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(14).SubCommandsCollection

            .ExtractDataOfSelectedItemOnly = False

            .IsEndOfBranch = True

            ' Minus one means no option is selected at start.
            .CurrentlySelectedItemIndex = -1

            .ParentName = "Netsh Diagnostics Show Version"

        End With
        Dim i As Integer
        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_. _
            Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4). _
            SubCommandsCollection.Item(14).SubCommandsCollection
            i = 0
            .Item(i) = New MyCommandItem
            ' Index must match the item's slot.
            .Item(i).Index = i
            .Item(i).DisplayName = "Display"
            .Item(i).InputControlType = InputControlTypeEnum.ComboBox
            .Item(i).AutoQuote = True
            .Item(i).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Bound 1 fits the two choices, /v and /p.
            ReDim .Item(i).ComboBoxItems.Item(1)
            .Item(i).ComboBoxItems.Count = 2
            .Item(i).ComboBoxItems.Item(0).DisplayName = "Show All (Verbose Mode)"
            .Item(i).ComboBoxItems.Item(0).Switch = "/v"
            .Item(i).ComboBoxItems.Item(1).DisplayName = "Only Fields with Values (Property Mode)"
            .Item(i).ComboBoxItems.Item(1).Switch = "/p"
            ' Display is at 5 and Help at 6, so the output switch comes before help.
            .Item(i).SyntaxPosition = 5
            i = 1
            .Item(i) = New MyCommandItem
            .Item(i).Index = i
            .Item(i).DisplayName = "Help"
            .Item(i).Switch = "/?"
            .Item(i).ExecuteOnDBLClick = True
            .Item(i).PermanentBgColor = globalHelpItemBackgroundColoR_
            .Item(i).IsHelpItem = True
            ' not available in netsh switch string
            .Item(i).SyntaxPosition = 6
        End With
    End Function


End Module
