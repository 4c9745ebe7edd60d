Module Diagnostics_Show_Test

    ''' <summary>
    ''' Fills slot 13 under the show sub-commands with the "show test" options. The index path must
    ''' match where the parent tree created this node.
    ''' </summary>
    Public Function InitializeNetshDiagnosticsShowTestData( _
        ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' ********************************************************
        ' netsh diagnostics show test [[/v] | [/p]]
        ' ********************************************************
        ' Available in version NT 5.2 and later.
        ' Displays the results of the pre-defined tests that the diagnostics tool 
        ' runs. This includes tests of network files, services, registry settings 
        ' (security), policy settings, disk information, hotfix information, 
        ' processor information, and memory information. The results are obtained 
        ' from the tests run at the time that this command is executed.
        ' [[/v] | [/p]] 
        '   /v displays the output in verbose mode. 
        '   /p displays only those fields with values. If neither /v nor /p is 
        '      specified the /v is assumed.
        ' ********************************************************
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection. _
            Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(13).SubCommandsCollection.Count = 2
        ' Upper bound 1 holds two items, matching the Count of 2 above, so a third option needs
        ' both raised. There is no Preserve, so anything stored earlier is lost.
        ReDim Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection. _
            Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(13).SubCommandsCollection.Item(1)
        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection. _
            Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(13).SubCommandsCollection

            .ExtractDataOfSelectedItemOnly = False

            .IsEndOfBranch = True

            ' Minus one leaves no option selected at first.
            .CurrentlySelectedItemIndex = -1

            .ParentName = "Netsh Diagnostics Show Test"

        End With
        Dim i As Integer
        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_. _
            Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4). _
            SubCommandsCollection.Item(13).SubCommandsCollection
            i = 0
            .Item(i) = New MyCommandItem
            ' Index must equal the slot number used for the item.
            .Item(i).Index = i
            .Item(i).DisplayName = "Display"
            .Item(i).InputControlType = InputControlTypeEnum.ComboBox
            .Item(i).AutoQuote = True
            .Item(i).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Two combo entries, /v and /p, need bound 1, and Count must stay 2.
            ReDim .Item(i).ComboBoxItems.Item(1)
            .Item(i).ComboBoxItems.Count = 2
            .Item(i).ComboBoxItems.Item(0).DisplayName = "Show All (Verbose Mode)"
            .Item(i).ComboBoxItems.Item(0).Switch = "/v"
            .Item(i).ComboBoxItems.Item(1).DisplayName = "Only Fields with Values (Property Mode)"
            .Item(i).ComboBoxItems.Item(1).Switch = "/p"
            ' Display at 5 and Help at 6 order the output switch before help.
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
