Module P2P_PNRP_Peer_Add


    ''' <summary>
    ''' Branch list with one Registration choice that opens its leaf options, followed by Help.
    ''' </summary>
    Public Function InitializeNetshP2PPNRPPeerAddData() As MyCommandItemCollection
        ' Description : Initializes all the netsh elements in a com branch.
        ' Return : a MyCommandItemCollection's structure.

        Dim tmp_MyCommandItemCollection As New MyCommandItemCollection


        With tmp_MyCommandItemCollection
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
            .Item(CountOfItemsAdded).DisplayName = "Registration"
            .Item(CountOfItemsAdded).FullName = "Register a Peer Name"
            .Item(CountOfItemsAdded).SyntaxPosition = itmSynPos
            .Item(CountOfItemsAdded).Switch = "registration"
            .Item(CountOfItemsAdded).Index = CountOfItemsAdded

            ' The child call advances globalNextSyntaxPosition_ again for its own items.
            .Item(CountOfItemsAdded).SubCommandsCollection = P2P_PNRP_Peer_Add_Registration.InitializeNetshP2PPNRPPeerAddRegistrationData()

            CountOfItemsAdded += 1
            ' Puts the counter back after the child call, so Help gets the same syntax position as
            ' Registration. For example, with 5 on entry both get 6 and the child options start at
            ' 8.
            globalNextSyntaxPosition_ = itmSynPos
            ReDim Preserve .Item(CountOfItemsAdded)
            .Item(CountOfItemsAdded).DisplayName = "Help"
            .Item(CountOfItemsAdded).SyntaxPosition = itmSynPos
            .Item(CountOfItemsAdded).Switch = "?"
            .Item(CountOfItemsAdded).Index = CountOfItemsAdded
            .Item(CountOfItemsAdded).ExecuteOnDBLClick = True

            ' Count is 2, with Registration at index 0 and Help at index 1.
            .Count = CountOfItemsAdded + 1

        End With


        Return tmp_MyCommandItemCollection
    End Function

End Module
