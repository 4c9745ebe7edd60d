Module P2P_PNRP_Peer_Set


    ''' <summary>
    ''' Branch list for the Set command, which holds one Machine name choice and Help.
    ''' </summary>
    Public Function InitializeNetshP2PPNRPPeerSetData() As MyCommandItemCollection
        ' Description : Initializes all the netsh elements in a com branch.
        ' Return : a MyCommandItemCollection's structure.

        Dim tmp_MyCommandItemCollection As New MyCommandItemCollection


        With tmp_MyCommandItemCollection
            ' This node is a branch of the Set sub tree.
            ' All its data nodes will contain one value, and not several values as the nodes
            ' in the original data structure.
            ' Different data nodes may contain the same information but describe it in a different way.
            .ExtractDataOfSelectedItemOnly = True

            .CurrentlySelectedItemIndex = -1

            Dim CountOfItemsAdded As Integer = -1
            globalNextSyntaxPosition_ += 1
            Dim itmSynPos As Integer = globalNextSyntaxPosition_
            CountOfItemsAdded += 1
            globalNextSyntaxPosition_ = itmSynPos
            ReDim Preserve .Item(CountOfItemsAdded)
            .Item(CountOfItemsAdded).DisplayName = "Machine name"
            .Item(CountOfItemsAdded).SyntaxPosition = itmSynPos
            .Item(CountOfItemsAdded).Switch = "machinename"
            .Item(CountOfItemsAdded).Index = CountOfItemsAdded

            ' The child call advances globalNextSyntaxPosition_ for its own options.
            .Item(CountOfItemsAdded).SubCommandsCollection = P2P_PNRP_Peer_Set_MachineName.InitializeNetshP2PPNRPPeerSetMachineNameData()

            CountOfItemsAdded += 1
            ' Resets the counter after the child call, so Help shares Machine name's position. For
            ' example, with 5 on entry both get 6.
            globalNextSyntaxPosition_ = itmSynPos
            ReDim Preserve .Item(CountOfItemsAdded)
            .Item(CountOfItemsAdded).DisplayName = "Help"
            .Item(CountOfItemsAdded).SyntaxPosition = itmSynPos
            .Item(CountOfItemsAdded).Switch = "?"
            .Item(CountOfItemsAdded).Index = CountOfItemsAdded
            .Item(CountOfItemsAdded).ExecuteOnDBLClick = True

            ' Count is 2, with Machine name at index 0 and Help at index 1.
            .Count = CountOfItemsAdded + 1

        End With


        Return tmp_MyCommandItemCollection
    End Function

End Module
