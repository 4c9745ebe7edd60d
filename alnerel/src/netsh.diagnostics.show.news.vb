Module Diagnostics_Show_News

    ''' <summary>
    ''' Fills slot 11 under the show sub-commands with the "show news" options. The index path has
    ''' to match where the parent tree built this node.
    ''' </summary>
    Public Function InitializeNetshDiagnosticsShowNewsData( _
        ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' ********************************************************
        ' netsh diagnostics show news [[/v] | [/p]]
        ' ********************************************************
        ' Available in version NT 5.2 and later.
        ' Displays the capabilities of the news reader (SNEWS or NNTP client) 
        ' program, as discovered by the diagnostics tool.
        ' [[/v] | [/p]] 
        '   /v displays the output in verbose mode. 
        '   /p displays only those fields with values. If neither /v nor /p is 
        '      specified the /v is assumed.
        ' ********************************************************
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection. _
            Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(11).SubCommandsCollection.Count = 2
        ' Upper bound 1 means two slots, the same as the Count of 2 above, so keep them in step.
        ' ReDim without Preserve discards earlier items.
        ReDim Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection. _
            Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(11).SubCommandsCollection.Item(1)
        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection. _
            Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(11).SubCommandsCollection

            .ExtractDataOfSelectedItemOnly = False

            .IsEndOfBranch = True

            ' Minus one starts with no option selected.
            .CurrentlySelectedItemIndex = -1

            .ParentName = "Netsh Diagnostics Show News"

        End With
        Dim i As Integer
        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_. _
            Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4). _
            SubCommandsCollection.Item(11).SubCommandsCollection
            i = 0
            .Item(i) = New MyCommandItem
            ' Index has to equal the slot number.
            .Item(i).Index = i
            .Item(i).DisplayName = "Display"
            .Item(i).InputControlType = InputControlTypeEnum.ComboBox
            .Item(i).AutoQuote = True
            .Item(i).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Two choices, /v and /p, fit in bound 1.
            ReDim .Item(i).ComboBoxItems.Item(1)
            .Item(i).ComboBoxItems.Count = 2
            .Item(i).ComboBoxItems.Item(0).DisplayName = "Show All (Verbose Mode)"
            .Item(i).ComboBoxItems.Item(0).Switch = "/v"
            .Item(i).ComboBoxItems.Item(1).DisplayName = "Only Fields with Values (Property Mode)"
            .Item(i).ComboBoxItems.Item(1).Switch = "/p"
            ' Display at 5 and Help at 6 keep the output switch ahead of help.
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
