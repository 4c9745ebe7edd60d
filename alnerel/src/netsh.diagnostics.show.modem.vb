Module Diagnostics_Show_Modem

    ''' <summary>
    ''' Fills slot 10 under the show sub-commands with the "show modem" options. The index path must
    ''' match where the parent tree created this node.
    ''' </summary>
    Public Function InitializeNetshDiagnosticsShowModemData( _
        ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' ********************************************************
        ' netsh diagnostics show modem [adapter=]<modem_adapter_name> [[/v] | [/p]]
        ' ********************************************************
        ' Available in version NT 5.2 and later.
        ' Displays the capabilities of the specified modem adapter and its attached 
        ' modem, if one is present.
        ' adapter Specifies the modem adapter by name. The name is the friendly name 
        ' or the device instance ID of the adapter. The namespecified is case-insensitive.
        ' [[/v] | [/p]] 
        '   /v displays the output in verbose mode. 
        '   /p displays only those fields with values. If neither /v nor /p is 
        '      specified the /v is assumed.
        ' ********************************************************
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection. _
            Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(10).SubCommandsCollection.Count = 3
        ' Upper bound 2 gives three slots for Adapter, Display and Help, matching the Count of 3
        ' above. Without Preserve, earlier items are dropped.
        ReDim Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection. _
            Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(10).SubCommandsCollection.Item(2)
        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection. _
            Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(10).SubCommandsCollection

            .ExtractDataOfSelectedItemOnly = False

            .IsEndOfBranch = True

            .CurrentlySelectedItemIndex = -1

            .ParentName = "Netsh Diagnostics Show Modem"

        End With
        Dim i As Integer
        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_. _
            Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4). _
            SubCommandsCollection.Item(10).SubCommandsCollection
            i = 0
            .Item(i) = New MyCommandItem
            .Item(i).Index = i
            ' Adapter is typed as free text. The header allows either the friendly name or the
            ' device instance ID.
            .Item(i).DisplayName = "Adapter"
            .Item(i).InputControlType = InputControlTypeEnum.TextBox
            .Item(i).AutoQuote = True
            .Item(i).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Position 5 puts the adapter name ahead of the /v or /p switch, as in the syntax line
            ' above.
            .Item(i).SyntaxPosition = 5
            i = 1
            .Item(i) = New MyCommandItem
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
            ' Help stays last at 7, after the output switch.
            .Item(i).SyntaxPosition = 6
            i = 2
            .Item(i) = New MyCommandItem
            .Item(i).Index = i
            .Item(i).DisplayName = "Help"
            .Item(i).Switch = "/?"
            .Item(i).ExecuteOnDBLClick = True
            .Item(i).PermanentBgColor = globalHelpItemBackgroundColoR_
            .Item(i).IsHelpItem = True
            ' not available in netsh switch string
            .Item(i).SyntaxPosition = 7
        End With
    End Function


End Module
