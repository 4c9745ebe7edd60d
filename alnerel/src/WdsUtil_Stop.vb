''' <summary>
''' Builds the menu level for the /stop verbs. Its two items both execute on double-click and both
''' use the start-server option list as their sub-collection, each from its own call. The shared
''' counter is advanced by 3 once and restored from a local copy before each child initializer. As a
''' result, both verbs share one SyntaxPosition and both subtrees number from the same base.
''' </summary>
Module WdsUtil_Stop
    Function InitializeWdsUtilStopData() As MyCommandItemCollection
        InitializeWdsUtilStopData.ExtractDataOfSelectedItemOnly = True
        InitializeWdsUtilStopData.CurrentlySelectedItemIndex = -1


        Dim node_index As Integer = -1
        globalNextSyntaxPosition_ += 3
        With InitializeWdsUtilStopData
            Dim local_globalNextSyntaxPosition_ As Integer = globalNextSyntaxPosition_
            ' add item -stop-server
            node_index += 1
            globalNextSyntaxPosition_ = local_globalNextSyntaxPosition_
            ReDim Preserve .Item(node_index)
            .Item(node_index).DisplayName = "Server"
            .Item(node_index).FullName = "stop all services on a specified Windows Deployment Services server "
            .Item(node_index).SyntaxPosition = local_globalNextSyntaxPosition_
            .Item(node_index).Switch = "/stop-server"
            .Item(node_index).Index = node_index
            .Item(node_index).ExecuteOnDBLClick = True

            ' Same option list as the start server verbs, built by a separate call.
            .Item(node_index).SubCommandsCollection = InitializeWdsUtilStartServerData()

            ' add item -stop-transportserver
            node_index += 1
            globalNextSyntaxPosition_ = local_globalNextSyntaxPosition_
            ReDim Preserve .Item(node_index)
            .Item(node_index).DisplayName = "Transport server "
            .Item(node_index).FullName = "stop all services on a specified Transport Server "
            .Item(node_index).SyntaxPosition = local_globalNextSyntaxPosition_
            .Item(node_index).Switch = "/stop-transportserver"
            .Item(node_index).Index = node_index
            .Item(node_index).ExecuteOnDBLClick = True

            .Item(node_index).SubCommandsCollection = InitializeWdsUtilStartServerData()

            ' Two verbs leave node_index at 1, so Count is 2.
            .Count = node_index + 1
        End With

    End Function
End Module
