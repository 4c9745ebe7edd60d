''' <summary>
''' Builds the top menu level of the collaboration branch as a MyCommandItemCollection with three
''' entries, Contact, Dump and Help, all at syntax position 4. The Contact entry holds the whole
''' contact subtree, which InitializeNetshP2PCollaborationContactData builds while this list is
''' being filled.
''' </summary>
Module P2P_Collaboration

    Public Function InitializeNetshP2PCollaborationData() As MyCommandItemCollection
        Dim Dat As New MyCommandItemCollection
        Dat.ExtractDataOfSelectedItemOnly = True
        Dat.CurrentlySelectedItemIndex = -1

        ' i is the index of the last filled slot: each block bumps it, grows Item with ReDim
        ' Preserve, then fills that slot, so Index always equals the slot number.
        Dim i As Integer = -1
        Dim SyntaxPosition As Integer = 4

        i = i + 1
        ReDim Preserve Dat.Item(i)
        Dat.Item(i).DisplayName = "Contact"
        Dat.Item(i).SyntaxPosition = SyntaxPosition
        Dat.Item(i).Switch = "contact"
        Dat.Item(i).Index = i
        Dat.Item(i).SubCommandsCollection = InitializeNetshP2PCollaborationContactData()

        i = i + 1
        ReDim Preserve Dat.Item(i)
        Dat.Item(i).DisplayName = "Dump"
        Dat.Item(i).FullName = "Display configuration script"
        Dat.Item(i).SyntaxPosition = SyntaxPosition
        Dat.Item(i).Switch = "dump"
        Dat.Item(i).Index = i
        Dat.Item(i).ExecuteOnDBLClick = True

        i = i + 1
        ReDim Preserve Dat.Item(i)
        Dat.Item(i).DisplayName = "Help"
        Dat.Item(i).SyntaxPosition = SyntaxPosition
        Dat.Item(i).Switch = "?"
        Dat.Item(i).Index = i
        Dat.Item(i).ExecuteOnDBLClick = True

        ' Count is one past the last index, here 3, so it has to be set after the last block.
        Dat.Count = i + 1
        Return Dat
    End Function


End Module
