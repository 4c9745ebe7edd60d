Module Diagnostics_Show_Mail

    ''' <summary>
    ''' Fills slot 9 under the show sub-commands with the "show mail" options. The index path must
    ''' match where the parent tree created this node.
    ''' </summary>
    Public Function InitializeNetshDiagnosticsShowMailData( _
        ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' ********************************************************
        ' netsh diagnostics show mail [[/v] | [/p]]
        ' ********************************************************
        ' Available in version NT 5.2 and later.
        ' Displays the capabilities of all the mail clients, as discovered by 
        ' the diagnostics tool. 
        ' [[/v] | [/p]] 
        '   /v displays the output in verbose mode. 
        '   /p displays only those fields with values. If neither /v nor /p is 
        '      specified the /v is assumed.
        ' ********************************************************
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection. _
            Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(9).SubCommandsCollection.Count = 2
        ' Upper bound 1 gives two slots, matching the Count of 2 set just above, so change both
        ' together. Without Preserve, any earlier items are dropped.
        ReDim Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection. _
            Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1)
        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection. _
            Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(9).SubCommandsCollection

            .ExtractDataOfSelectedItemOnly = False

            .IsEndOfBranch = True

            ' Minus one leaves no option selected at start.
            .CurrentlySelectedItemIndex = -1

            .ParentName = "Netsh Diagnostics Show Mail"

        End With
        Dim i As Integer
        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_. _
            Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4). _
            SubCommandsCollection.Item(9).SubCommandsCollection
            i = 0
            .Item(i) = New MyCommandItem
            ' Index must equal the slot the item occupies.
            .Item(i).Index = i
            .Item(i).DisplayName = "Display"
            .Item(i).InputControlType = InputControlTypeEnum.ComboBox
            .Item(i).AutoQuote = True
            .Item(i).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Bound 1 holds the two choices, /v and /p.
            ReDim .Item(i).ComboBoxItems.Item(1)
            .Item(i).ComboBoxItems.Count = 2
            .Item(i).ComboBoxItems.Item(0).DisplayName = "Show All (Verbose Mode)"
            .Item(i).ComboBoxItems.Item(0).Switch = "/v"
            .Item(i).ComboBoxItems.Item(1).DisplayName = "Only Fields with Values (Property Mode)"
            .Item(i).ComboBoxItems.Item(1).Switch = "/p"
            ' Display takes position 5 and Help position 6, so the output switch precedes help.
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
