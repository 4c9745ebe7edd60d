''' <summary>
''' Builds the netsh dhcpclient menu from two items at position 3: Help, which executes on
''' double-click, and Trace, whose options come from InitializeNetshDHCPClientTraceData. Only the
''' selected item's data is extracted, and nothing is selected at the start.
''' </summary>
Module Netsh_DHCPClient
    Function InitializeNetshDHCPClientData() As MyCommandItemCollection

        InitializeNetshDHCPClientData = Nothing
        InitializeNetshDHCPClientData.ExtractDataOfSelectedItemOnly = True
        InitializeNetshDHCPClientData.CurrentlySelectedItemIndex = -1

        With InitializeNetshDHCPClientData

            'Setup commands:
            Dim i As Integer = -1
            Dim DefSyntaxPos As Integer = 3
            'Deselect every other item as soon as the user selects
            'one item:

            i += 1
            ReDim Preserve .Item(0 To i)
            .Item(i).DisplayName = "Help"
            .Item(i).SyntaxPosition = DefSyntaxPos
            .Item(i).Switch = "help"
            .Item(i).Index = i
            .Item(i).ExecuteOnDBLClick = True

            i += 1
            ReDim Preserve .Item(0 To i)
            .Item(i).DisplayName = "Trace"
            .Item(i).SyntaxPosition = DefSyntaxPos
            .Item(i).Switch = "trace"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeNetshDHCPClientTraceData()

            ' Two blocks leave i at 1, so Count is 2.
            .Count = i + 1

        End With 'InitializeDHCPClient

    End Function

End Module
