''' <summary>
''' Builds the menu level under the ipx delete command, in the same shape as the add level. Four
''' keyword entries at syntax position 5 each own a sub-collection from their own initializer, and a
''' help entry sits at position 6. CurrentlySelectedItemIndex starts at -1, so no entry is selected
''' until the user picks one.
''' </summary>
Module Routing_IPX_Delete
    Function InitializeNetshRoutingIPXDeleteData() As MyCommandItemCollection
        '___________________________ Section 1 _____________________________
        With InitializeNetshRoutingIPXDeleteData
            ' Five slots (upper bound 4). Count has to stay equal to this length.
            ReDim .Item(4)  'index starts from zer0
            .Count = 5  'items count
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh Routing ipx delete"

            '__________________ themed display line
            .Item(0).DisplayName = "Filter"
            .Item(0).Switch = "filter"
            .Item(0).SyntaxPosition = 5
            'assign an index to each main sub-item
            .Item(0).Index = 0
            'assign a sub commands collection to the target item
            .Item(0).SubCommandsCollection = InitializeNetshRoutingIPXDeleteFilterData()

            .Item(1).DisplayName = "Interface"
            .Item(1).Switch = "interface"
            .Item(1).SyntaxPosition = 5
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = InitializeNetshRoutingIPXDeleteInterfaceData()

            .Item(2).DisplayName = "Static route"
            .Item(2).Switch = "staticroute"
            .Item(2).SyntaxPosition = 5
            .Item(2).Index = 2
            ' Only this entry sets these flags explicitly. Double-click does not execute it, and
            ' it is not a leaf because it owns a sub-collection like its siblings.
            .Item(2).ExecuteOnDBLClick = False
            .Item(2).IsLeaf = False
            .Item(2).SubCommandsCollection = InitializeNetshRoutingIPXDeleteStaticRouteData()

            .Item(3).DisplayName = "Static service"
            .Item(3).Switch = "staticservice"
            .Item(3).SyntaxPosition = 5
            .Item(3).Index = 3
            .Item(3).SubCommandsCollection = InitializeNetshRoutingIPXDeleteStaticServiceData()

            ' Help runs on double-click with the "?" switch and has no sub-collection.
            .Item(4).DisplayName = "Help"
            .Item(4).Switch = "?"
            .Item(4).SyntaxPosition = 6
            .Item(4).Index = 4
            .Item(4).ExecuteOnDBLClick = True

        End With

    End Function
End Module
