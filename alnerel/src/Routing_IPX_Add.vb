''' <summary>
''' Builds the menu level under the ipx add command. Four entries each take their parameters from a
''' sub-collection that another initializer builds, and a fifth entry runs help on double-click.
''' ExtractDataOfSelectedItemOnly is True, so only the entry the user picks supplies data.
''' </summary>
Module Routing_IPX_Add
    Function InitializeNetshRoutingIPXAddData() As MyCommandItemCollection
        '___________________________ Section 1 _____________________________
        With InitializeNetshRoutingIPXAddData
            ' Upper bound 4 gives five slots. Count must equal that length (4 + 1 = 5), so change
            ' both together when an entry is added or removed.
            ReDim .Item(4)  'index starts from zer0
            .Count = 5  'items count
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh Routing ipx add"

            '__________________ themed display line
            .Item(0).DisplayName = "Filter"
            .Item(0).Switch = "filter"
            .Item(0).SyntaxPosition = 5
            'assign an index to each main sub-item
            .Item(0).Index = 0
            'assign a sub commands collection to the target item
            .Item(0).SubCommandsCollection = InitializeNetshRoutingIPXAddFilterData()

            .Item(1).DisplayName = "Interface"
            .Item(1).Switch = "interface"
            .Item(1).SyntaxPosition = 5
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = InitializeNetshRoutingIPXAddInterfaceData()

            .Item(2).DisplayName = "Static route"
            .Item(2).Switch = "staticroute"
            .Item(2).SyntaxPosition = 5
            .Item(2).Index = 2
            .Item(2).SubCommandsCollection = InitializeNetshRoutingIPXAddStaticRouteData()

            .Item(3).DisplayName = "Static service"
            .Item(3).Switch = "staticservice"
            .Item(3).SyntaxPosition = 5
            .Item(3).Index = 3
            .Item(3).SubCommandsCollection = InitializeNetshRoutingIPXAddStaticServiceData()

            ' Help is the only entry with no sub-collection and the only one at position 6, one
            ' past the 5 shared by the four keyword entries.
            .Item(4).DisplayName = "Help"
            .Item(4).Switch = "?"
            .Item(4).SyntaxPosition = 6
            .Item(4).Index = 4
            .Item(4).ExecuteOnDBLClick = True

        End With

    End Function
End Module
