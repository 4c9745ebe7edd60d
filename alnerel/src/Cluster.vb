''' <summary>
''' Builds the top-level choice list for the cluster command: thirteen alternatives, each carrying
''' its own display name and most carrying a switch and a nested collection built by a companion
''' module's initializer. Every entry shares syntax position 3. ExtractDataOfSelectedItemOnly is
''' True, unlike the NLB lists, which set it False. Entries are appended one at a time: the counter
''' is bumped from -1, the array is grown with ReDim Preserve, and fields are written straight into
''' the new slot. The indexes therefore run from 0 to 12.
''' </summary>
Module Cluster
    Public Function InitializeClusterData() As MyCommandItemCollection
        InitializeClusterData = New MyCommandItemCollection
        With InitializeClusterData
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            ' Starting at -1 means the first increment yields slot 0, so unlike the NLB builders
            ' no slots are reserved. IsEndOfBranch is not set here, whereas the NLB leaf lists set
            ' it True.
            Dim itemCounter As Integer = -1, itemPosition As Integer = 3
            itemCounter += 1
            ' ReDim Preserve grows the array by exactly one slot per entry and keeps the entries
            ' already written.
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter).DisplayName = "AddNodes"
            .Item(itemCounter).SyntaxPosition = itemPosition
            .Item(itemCounter).Switch = "/addnodes"
            .Item(itemCounter).Index = itemCounter
            ' ExecuteOnDBLClick is set on eight entries: AddNodes, Create, List, ListNetPriority,
            ' PrivProperties, Properties, QuorumResource and Version. It is left unset on
            ' ChangePwd, RegAdminExt, Rename, Set and UnregAdminExt.
            .Item(itemCounter).ExecuteOnDBLClick = True
            ' All sub-collections are built eagerly while this list is built.
            ' InitializeClusterPropertiesData and InitializeClusterRegAdminExtData each run twice,
            ' once for each entry that uses them.
            .Item(itemCounter).SubCommandsCollection = Cluster_AddNodes.InitializeClusterAddNodesData

            itemCounter += 1
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter).DisplayName = "ChangePwd"
            .Item(itemCounter).SyntaxPosition = itemPosition
            .Item(itemCounter).Switch = "/changepassword"
            .Item(itemCounter).Index = itemCounter
            .Item(itemCounter).SubCommandsCollection = Cluster_ChangePassword.InitializeClusterChangePasswordData

            itemCounter += 1
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter).DisplayName = "Create"
            .Item(itemCounter).SyntaxPosition = itemPosition
            .Item(itemCounter).Switch = "/create"
            .Item(itemCounter).Index = itemCounter
            .Item(itemCounter).ExecuteOnDBLClick = True
            .Item(itemCounter).SubCommandsCollection = Cluster_Create.InitializeClusterCreateData

            itemCounter += 1
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter).DisplayName = "List"
            .Item(itemCounter).SyntaxPosition = itemPosition
            .Item(itemCounter).Switch = "/list"
            .Item(itemCounter).Index = itemCounter
            .Item(itemCounter).ExecuteOnDBLClick = True
            .Item(itemCounter).SubCommandsCollection = Cluster_List.InitializeClusterListData

            itemCounter += 1
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter).DisplayName = "ListNetPriority"
            .Item(itemCounter).SyntaxPosition = itemPosition
            .Item(itemCounter).Switch = "/listnetpriority"
            .Item(itemCounter).Index = itemCounter
            ' ListNetPriority has no SubCommandsCollection, so it carries only its switch, as does
            ' Version at the end.
            .Item(itemCounter).ExecuteOnDBLClick = True

            itemCounter += 1
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter).DisplayName = "PrivProperties"
            .Item(itemCounter).SyntaxPosition = itemPosition
            .Item(itemCounter).Switch = "/privproperties"
            .Item(itemCounter).Index = itemCounter
            .Item(itemCounter).ExecuteOnDBLClick = True
            ' PrivProperties and Properties use the same sub-collection builder and differ only in
            ' display name and switch.
            .Item(itemCounter).SubCommandsCollection = Cluster_Properties.InitializeClusterPropertiesData

            itemCounter += 1
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter).DisplayName = "Properties"
            .Item(itemCounter).SyntaxPosition = itemPosition
            .Item(itemCounter).Switch = "/properties"
            .Item(itemCounter).Index = itemCounter
            .Item(itemCounter).ExecuteOnDBLClick = True
            .Item(itemCounter).SubCommandsCollection = Cluster_Properties.InitializeClusterPropertiesData

            itemCounter += 1
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter).DisplayName = "QuorumResource"
            .Item(itemCounter).SyntaxPosition = itemPosition
            .Item(itemCounter).Switch = "/quorumresource"
            .Item(itemCounter).Index = itemCounter
            .Item(itemCounter).ExecuteOnDBLClick = True
            .Item(itemCounter).SubCommandsCollection = Cluster_QuorumResource.InitializeClusterQuorumResourceData

            itemCounter += 1
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter).DisplayName = "RegAdminExt"
            .Item(itemCounter).SyntaxPosition = itemPosition
            .Item(itemCounter).Switch = "/regadminext"
            .Item(itemCounter).Index = itemCounter
            .Item(itemCounter).SubCommandsCollection = Cluster_RegAdminExt.InitializeClusterRegAdminExtData

            itemCounter += 1
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter).DisplayName = "Rename"
            .Item(itemCounter).SyntaxPosition = itemPosition
            .Item(itemCounter).Switch = "/rename"
            .Item(itemCounter).Index = itemCounter
            .Item(itemCounter).SubCommandsCollection = Cluster_Rename.InitializeClusterRenameData

            itemCounter += 1
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter).DisplayName = "Set"
            .Item(itemCounter).SyntaxPosition = itemPosition
            .Item(itemCounter).Index = itemCounter
            .Item(itemCounter).SubCommandsCollection = Cluster_Set.InitializeClusterSetData

            itemCounter += 1
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter).DisplayName = "UnregAdminExt"
            .Item(itemCounter).SyntaxPosition = itemPosition
            .Item(itemCounter).Switch = "/unregadminext"
            .Item(itemCounter).Index = itemCounter
            ' UnregAdminExt reuses the RegAdminExt builder, so both entries get nested options
            ' from the same initializer under different switches.
            .Item(itemCounter).SubCommandsCollection = Cluster_RegAdminExt.InitializeClusterRegAdminExtData

            itemCounter += 1
            ReDim Preserve .Item(itemCounter)
            .Item(itemCounter).DisplayName = "Version"
            .Item(itemCounter).SyntaxPosition = itemPosition
            .Item(itemCounter).Switch = "/version"
            .Item(itemCounter).Index = itemCounter
            .Item(itemCounter).ExecuteOnDBLClick = True

            ' Count is 13 here: thirteen increments from -1 reach slot 12, plus one.
            .Count = itemCounter + 1
        End With
    End Function

End Module
