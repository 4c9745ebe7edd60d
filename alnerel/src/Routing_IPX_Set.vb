' Builds the top-level choice list for the set branch. It has six entries. Five of them each carry
' a sub-collection that comes from calling another module's builder function, and the last is a
' help entry with no sub-collection. Each call to those builders creates a new collection, so
' every call to this function returns its own tree.
Option Explicit On 
Option Strict On

Module Routing_IPX_Set
    Function InitializeNetshRoutingIPXSetData() As MyCommandItemCollection
        Dim o As New MyCommandItemCollection

        With o
            ' ReDim takes an upper bound, so Item(5) gives six slots, 0 to 5. Count is set on its
            ' own line and must stay at bound plus one, here 5 + 1 = 6.
            ReDim .Item(5)
            .Count = 6
            ' This choice list sets the flag True, while the leaf collections returned by the
            ' sub-builders below set it False.
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            .Item(0).DisplayName = "Filter"
            .Item(0).Switch = "filter"
            .Item(0).SyntaxPosition = 5
            .Item(0).Index = 0
            .Item(0).SubCommandsCollection = InitializeNetshRoutingIPXSetFilterData()

            .Item(1).DisplayName = "Global"
            .Item(1).Switch = "global"
            .Item(1).SyntaxPosition = 5
            .Item(1).Index = 1
            .Item(1).ExecuteOnDBLClick = True
            .Item(1).SubCommandsCollection = InitializeNetshRoutingIPXSetGlobalData()

            .Item(2).DisplayName = "Interface"
            .Item(2).Switch = "interface"
            .Item(2).SyntaxPosition = 5
            .Item(2).Index = 2
            .Item(2).SubCommandsCollection = InitializeNetshRoutingIPXSetInterfaceData()

            .Item(3).DisplayName = "Static route"
            .Item(3).Switch = "staticroute"
            .Item(3).SyntaxPosition = 5
            .Item(3).Index = 3
            .Item(3).SubCommandsCollection = InitializeNetshRoutingIPXSetStaticRouteData()

            .Item(4).DisplayName = "Static service"
            .Item(4).Switch = "staticservice"
            .Item(4).SyntaxPosition = 5
            .Item(4).Index = 4
            .Item(4).SubCommandsCollection = InitializeNetshRoutingIPXSetStaticServiceData()

            .Item(5).DisplayName = "Help"
            .Item(5).Switch = "?"
            ' Help is the one entry at syntax position 6; the other five entries all share
            ' position 5.
            .Item(5).SyntaxPosition = 6
            .Item(5).Index = 5
            .Item(5).ExecuteOnDBLClick = True

        End With

        Return o

    End Function
End Module
