''' <summary>
''' Builds the menu level for the /start verbs: four items whose sub-collections come from the leaf
''' initializers. The shared counter is advanced by 3 once and restored from a local copy before
''' each child runs, the same pattern as the /set level. As a result, all four verbs share one
''' SyntaxPosition and each subtree numbers from the same base. The two server verbs reuse the
''' start-server option list, each through its own call.
''' </summary>
Module WdsUtil_Start
    Function InitializeWdsUtilStartData() As MyCommandItemCollection
        InitializeWdsUtilStartData.ExtractDataOfSelectedItemOnly = True
        InitializeWdsUtilStartData.CurrentlySelectedItemIndex = -1


        Dim node_index As Integer = -1
        globalNextSyntaxPosition_ += 3
        With InitializeWdsUtilStartData
            Dim local_globalNextSyntaxPosition_ As Integer = globalNextSyntaxPosition_

            ' add item -start-multicasttransmission
            node_index += 1
            ' Reset before each child initializer, since each of them advances the shared counter
            ' by one.
            globalNextSyntaxPosition_ = local_globalNextSyntaxPosition_
            ReDim Preserve .Item(node_index)
            .Item(node_index).DisplayName = "Multicast trans"
            .Item(node_index).FullName = "Start a specified transmission "
            .Item(node_index).SyntaxPosition = local_globalNextSyntaxPosition_
            .Item(node_index).Switch = "/start-multicasttransmission"
            .Item(node_index).Index = node_index

            .Item(node_index).SubCommandsCollection = InitializeWdsUtilStartMulticastTransmissionData()


            ' add item -start-namespace
            node_index += 1
            globalNextSyntaxPosition_ = local_globalNextSyntaxPosition_
            ReDim Preserve .Item(node_index)
            .Item(node_index).DisplayName = "Name space"
            .Item(node_index).FullName = "Start a specified namespace "
            .Item(node_index).SyntaxPosition = local_globalNextSyntaxPosition_
            .Item(node_index).Switch = "/start-namespace"
            .Item(node_index).Index = node_index

            .Item(node_index).SubCommandsCollection = InitializeWdsUtilStartNamespaceData()

            ' add item -start-server
            node_index += 1
            globalNextSyntaxPosition_ = local_globalNextSyntaxPosition_
            ReDim Preserve .Item(node_index)
            .Item(node_index).DisplayName = "Server"
            .Item(node_index).FullName = "Start all services on a specified Windows Deployment Services server "
            .Item(node_index).SyntaxPosition = local_globalNextSyntaxPosition_
            .Item(node_index).Switch = "/start-server"
            .Item(node_index).Index = node_index
            ' Executes on double-click, unlike the two verbs above, whose option lists contain
            ' required items.
            .Item(node_index).ExecuteOnDBLClick = True

            .Item(node_index).SubCommandsCollection = InitializeWdsUtilStartServerData()

            ' add item -start-transportserver
            node_index += 1
            globalNextSyntaxPosition_ = local_globalNextSyntaxPosition_
            ReDim Preserve .Item(node_index)
            .Item(node_index).DisplayName = "Transport server "
            .Item(node_index).FullName = "Start all services on a specified Transport Server "
            .Item(node_index).SyntaxPosition = local_globalNextSyntaxPosition_
            .Item(node_index).Switch = "/start-transportserver"
            .Item(node_index).Index = node_index
            .Item(node_index).ExecuteOnDBLClick = True

            ' Same option list as /start-server, rebuilt by a separate call that advances the
            ' shared counter again; the reset above absorbs that.
            .Item(node_index).SubCommandsCollection = InitializeWdsUtilStartServerData()

            ' Four verbs leave node_index at 3, so Count is 4.
            .Count = node_index + 1

        End With

    End Function
End Module
