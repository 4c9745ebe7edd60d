Module Routing_IPX_NetBIOS_Add
    ''' <summary>
    ''' Builds the branch that offers the NetBIOS name entry and help.
    ''' </summary>
    Function InitializeNetshRoutingIPXNetBIOSAddData() As MyCommandItemCollection
        '___________________________ Section 1 _____________________________
        With InitializeNetshRoutingIPXNetBIOSAddData
            ReDim .Item(1)  'index starts from zer0
            .Count = 2  'items count
            ' Only the chosen entry's data is taken.
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            '__________________ themed display line
            .Item(0).DisplayName = "NetBIOS name"
            .Item(0).Switch = "nbname"
            ' Both entries here sit at position 6, one place later than the entries of the IPX add
            ' and delete branches.
            .Item(0).SyntaxPosition = 6
            'assign an index to each main sub-item
            .Item(0).Index = 0
            'assign a sub commands collection to the target item
            .Item(0).SubCommandsCollection = InitializeNetshRoutingIPXNetBIOSAddNetBiosNameData()

            .Item(1).DisplayName = "Help"
            .Item(1).Switch = "?"
            .Item(1).SyntaxPosition = 6
            .Item(1).Index = 1
            .Item(1).ExecuteOnDBLClick = True

        End With

    End Function

End Module
