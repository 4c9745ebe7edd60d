Module Availability_Scalability
    ''' <summary>
    ''' Builds the five top-level nodes of this branch in a fixed order: Cluster, CluAdmin,
    ''' ClusterAdmin, NLB and NLBManager. Each node's Index equals its array position, so this order
    ''' is the order shown and the value stored in Index.
    ''' </summary>
    Public Function InitializeAvailabilityAndScalabilityVirtualListviewTrEE_Items() As MyCommandItemCollection

        Dim newCommandItemCollection As MyCommandItemCollection
        ' This is True here, unlike the grouped leaf collections below it, so only the selected
        ' root contributes to a command.
        newCommandItemCollection.ExtractDataOfSelectedItemOnly = True
        ' A value of -1 means no node is selected yet.
        newCommandItemCollection.CurrentlySelectedItemIndex = -1
        ' Starting at -1 lets the first increment give index 0. The pointer is raised before each
        ' block, and Item is grown to match with ReDim Preserve, which keeps the entries already
        ' filled.
        Dim PointerToLastCreatedItem As Integer = -1
        ' Every root shares syntax position 1, the first word on the command line. The shared
        ' ClusterName item uses 2, and the cluster leaf items are numbered above that.
        Dim AvailabilityAndScalabilityCommandFirstItemSyntaxPosition As Integer = 1

        '-------------------------------------------------------------------------------------
        'Create "Cluster" Availability and Scalability Tree Node with Treeitem  
        '-------------------------------------------------------------------------------------
        PointerToLastCreatedItem += 1
        With newCommandItemCollection
            ReDim Preserve .Item(PointerToLastCreatedItem)

            .Item(PointerToLastCreatedItem).DisplayName = "Cluster"
            .Item(PointerToLastCreatedItem).FullName = "Cluster commands"
            .Item(PointerToLastCreatedItem).SyntaxPosition = AvailabilityAndScalabilityCommandFirstItemSyntaxPosition
            .Item(PointerToLastCreatedItem).Switch = "Cluster"
            .Item(PointerToLastCreatedItem).Index = PointerToLastCreatedItem

            .Item(PointerToLastCreatedItem).IsCommandRoot = True
            ' The Cluster root carries its own subcommands but does not set ExecuteOnDBLClick,
            ' unlike CluAdmin.
            .Item(PointerToLastCreatedItem).SubCommandsCollection = InitializeClusterData()
            'Don't create any command items here as this node is only a 'treenode' (non-command)
        End With

        '-------------------------------------------------------------------------------------
        'Create CluAdmin Availability and Scalability Tree Node with Treeitem  
        '-------------------------------------------------------------------------------------
        PointerToLastCreatedItem += 1
        With newCommandItemCollection
            ReDim Preserve .Item(PointerToLastCreatedItem)

            .Item(PointerToLastCreatedItem).DisplayName = "CluAdmin"
            .Item(PointerToLastCreatedItem).FullName = "Cluster Administrator Commandline Tool"
            .Item(PointerToLastCreatedItem).SyntaxPosition = AvailabilityAndScalabilityCommandFirstItemSyntaxPosition
            .Item(PointerToLastCreatedItem).Switch = "Cluadmin"
            .Item(PointerToLastCreatedItem).Index = PointerToLastCreatedItem

            .Item(PointerToLastCreatedItem).IsCommandRoot = True
            .Item(PointerToLastCreatedItem).ExecuteOnDBLClick = True 'Build a command when this root node is double-clicked and display the command preview pane
            ' CluAdmin has both a subcommand collection and double-click execution, so it can be
            ' built bare or with options from its grouped leaf items.
            .Item(PointerToLastCreatedItem).SubCommandsCollection = InitializeAvailabilityAndScalabilityCluAdminData()
            'Don't create any command items here as this node is only a 'treenode' (non-command)
        End With

        '-------------------------------------------------------------------------------------
        'Create "ClusterAdmin" Availability and Scalability Tree Node with Treeitem  (GUI Cluadmin.exe)
        '-------------------------------------------------------------------------------------
        PointerToLastCreatedItem += 1
        With newCommandItemCollection
            ReDim Preserve .Item(PointerToLastCreatedItem)

            .Item(PointerToLastCreatedItem).DisplayName = "ClusterAdmin"
            .Item(PointerToLastCreatedItem).FullName = "Cluster Administrator GUI Tool"
            .Item(PointerToLastCreatedItem).SyntaxPosition = AvailabilityAndScalabilityCommandFirstItemSyntaxPosition
            .Item(PointerToLastCreatedItem).Switch = "Cluadmin.exe"
            .Item(PointerToLastCreatedItem).Index = PointerToLastCreatedItem

            ' GUI tool roots get no SubCommandsCollection. The only command text this node defines
            ' is the executable name in Switch.
            .Item(PointerToLastCreatedItem).IsGUITool = True
            .Item(PointerToLastCreatedItem).IsCommandRoot = True
            .Item(PointerToLastCreatedItem).ExecuteOnDBLClick = True 'Build a command when this root node is double-clicked and display the command preview pane
            'Don't create any command items here as this node is only a 'treenode' (non-command)
        End With

        '-------------------------------------------------------------------------------------
        'Create "NLB" Availability and Scalability Tree Node with Treeitem  
        '-------------------------------------------------------------------------------------
        PointerToLastCreatedItem += 1
        With newCommandItemCollection
            ReDim Preserve .Item(PointerToLastCreatedItem)

            .Item(PointerToLastCreatedItem).DisplayName = "NLB"
            .Item(PointerToLastCreatedItem).FullName = "Network Load Balancing Control Tool"
            .Item(PointerToLastCreatedItem).SyntaxPosition = AvailabilityAndScalabilityCommandFirstItemSyntaxPosition
            .Item(PointerToLastCreatedItem).Switch = "Nlb"
            .Item(PointerToLastCreatedItem).Index = PointerToLastCreatedItem

            .Item(PointerToLastCreatedItem).IsCommandRoot = True
            .Item(PointerToLastCreatedItem).SubCommandsCollection = InitializeAvailabilityAndScalabilityNLBData()
            'Don't create any command items here as this node is only a 'treenode' (non-command)
        End With

        '-------------------------------------------------------------------------------------
        'Create "NLBManager" Availability and Scalability Tree Node with Treeitem
        '-------------------------------------------------------------------------------------
        PointerToLastCreatedItem += 1
        With newCommandItemCollection
            ReDim Preserve .Item(PointerToLastCreatedItem)

            .Item(PointerToLastCreatedItem).DisplayName = "NLBManager"
            .Item(PointerToLastCreatedItem).FullName = "Network Load Balancing Manager"
            .Item(PointerToLastCreatedItem).SyntaxPosition = AvailabilityAndScalabilityCommandFirstItemSyntaxPosition
            .Item(PointerToLastCreatedItem).Switch = "Nlbmgr.exe"
            .Item(PointerToLastCreatedItem).Index = PointerToLastCreatedItem

            ' This node follows the same pattern as ClusterAdmin: it is a GUI flag with no
            ' subcommands.
            .Item(PointerToLastCreatedItem).IsGUITool = True
            .Item(PointerToLastCreatedItem).IsCommandRoot = True
            .Item(PointerToLastCreatedItem).ExecuteOnDBLClick = True 'Build a command when this root node is double-clicked and display the command preview pane
            'Don't create any command items here as this node is only a 'treenode' (non-command)
        End With

        ' Count is not taken from the array, so it must be set after the last ReDim. Five roots
        ' leave the pointer at 4, which gives a Count of 5. A root added after this line would
        ' fall outside Count.
        newCommandItemCollection.Count = PointerToLastCreatedItem + 1

        Return newCommandItemCollection

    End Function
End Module
