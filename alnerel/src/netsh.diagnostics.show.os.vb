Module Diagnostics_Show_OS

    ''' <summary>
    ''' Fills slot 12 under the show sub-commands with the "show os" options. The index path must
    ''' match the node the parent tree created.
    ''' </summary>
    Public Function InitializeNetshDiagnosticsShowOSData( _
        ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' ********************************************************
        ' netsh diagnostics show os [[/v] | [/p]]
        ' ********************************************************
        ' Available in version NT 5.2 and later.
        ' Displays information about the detected operating system and its components, 
        ' discovered by the diagnostics tool.
        ' [[/v] | [/p]] 
        '   /v displays the output in verbose mode. 
        '   /p displays only those fields with values. If neither /v nor /p is 
        '      specified the /v is assumed.
        ' ********************************************************
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection. _
            Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(12).SubCommandsCollection.Count = 2
        ' Bound 1 yields two slots, agreeing with the Count of 2 above. Both change together if an
        ' option is added. Earlier items are dropped, as Preserve is not used.
        ReDim Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection. _
            Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(12).SubCommandsCollection.Item(1)
        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection. _
            Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(12).SubCommandsCollection

            .ExtractDataOfSelectedItemOnly = False

            .IsEndOfBranch = True

            ' Minus one means nothing is selected initially.
            .CurrentlySelectedItemIndex = -1

            .ParentName = "Netsh Diagnostics Show OS"

        End With
        Dim i As Integer
        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_. _
            Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4). _
            SubCommandsCollection.Item(12).SubCommandsCollection
            i = 0
            .Item(i) = New MyCommandItem
            ' Index must match the slot the item is stored in.
            .Item(i).Index = i
            .Item(i).DisplayName = "Display"
            .Item(i).InputControlType = InputControlTypeEnum.ComboBox
            .Item(i).AutoQuote = True
            .Item(i).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ReDim .Item(i).ComboBoxItems.Item(1)
            .Item(i).ComboBoxItems.Count = 2
            .Item(i).ComboBoxItems.Item(0).DisplayName = "Show All (Verbose Mode)"
            .Item(i).ComboBoxItems.Item(0).Switch = "/v"
            .Item(i).ComboBoxItems.Item(1).DisplayName = "Only Fields with Values (Property Mode)"
            .Item(i).ComboBoxItems.Item(1).Switch = "/p"
            ' Position 5 for Display and 6 for Help puts the output switch before help.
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
