''' <summary>
''' Builds the list of objects a DHCPv6 server delete command can act on: option value, option
''' definition, scope and class, each with its own sub-command collection, plus a Help entry. All
''' five entries share syntax position 7, so they are alternatives at one place in the command
''' rather than arguments that follow one another. Only the selected entry's data is marked for
''' extraction. The returned collection has Count 5.
''' </summary>
Module Netsh_DHCP_Server_V6_Delete
    Public Function InitializeNetshDHCPServerV6DeleteData() As MyCommandItemCollection
        InitializeNetshDHCPServerV6DeleteData = New MyCommandItemCollection()
        With InitializeNetshDHCPServerV6DeleteData
            .ExtractDataOfSelectedItemOnly = True

            ' -1 means that no entry is selected when the list is first built.
            .CurrentlySelectedItemIndex = -1

            ' k starts one below zero because it is raised before each entry, so the entries take
            ' indexes 0 to 4 and Count = k + 1 comes to 5.
            Dim k As Integer = -1

            Dim SynPos As Integer = 7

            k = k + 1
            ' ReDim Preserve grows the array by one slot and keeps the entries already stored.
            ReDim Preserve .Item(k)
            .Item(k).DisplayName = "option value"
            .Item(k).SyntaxPosition = SynPos
            .Item(k).Switch = "optionvalue"
            .Item(k).Index = k
            .Item(k).SubCommandsCollection = InitializeNetshDHCPV4DeleteOptionvalueData()

            k = k + 1
            ReDim Preserve .Item(k)
            .Item(k).DisplayName = "option def"
            .Item(k).FullName = "option definition"
            .Item(k).SyntaxPosition = SynPos
            .Item(k).Switch = "optiondef"
            .Item(k).Index = k
            .Item(k).SubCommandsCollection = InitializeNetshDHCPV4DeleteOptiondefData()

            k = k + 1
            ReDim Preserve .Item(k)
            .Item(k).DisplayName = "scope"
            .Item(k).SyntaxPosition = SynPos
            .Item(k).Switch = "scope"
            .Item(k).Index = k
            .Item(k).SubCommandsCollection = InitializeNetshDHCPV4DeleteScopeData()

            k = k + 1
            ReDim Preserve .Item(k)
            .Item(k).DisplayName = "class"
            .Item(k).SyntaxPosition = SynPos
            .Item(k).Switch = "class"
            .Item(k).Index = k
            .Item(k).SubCommandsCollection = InitializeNetshDHCPV4DeleteClassData()

            k = k + 1
            ReDim Preserve .Item(k)
            .Item(k).DisplayName = "Help"
            .Item(k).SyntaxPosition = SynPos
            .Item(k).Switch = "help"
            .Item(k).Index = k
            .Item(k).ExecuteOnDBLClick = True
            .Count = k + 1
        End With
    End Function
End Module
