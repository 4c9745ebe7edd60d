''' <summary>
''' Builds the top menu level for the old command-line syntax: three branch entries whose sub-menus
''' come from other builders, plus a help entry that runs on double-click. The shared counter
''' globalNextSyntaxPosition_ is raised before the sub-builders run and lowered afterwards, so each
''' nested level works at a depth one greater than its parent.
''' </summary>
Module DFSUtilOldCli
    Public Function InitializeDFSUtilOldCliData() As MyCommandItemCollection
        Dim c As New MyCommandItemCollection
        With c
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            Dim i As Integer = -1

            ' Every entry on this level takes the raised value, and the three nested builders
            ' called below read it too.
            globalNextSyntaxPosition_ += 1

            i += 1
            ReDim Preserve .Item(i)

            .Item(i).DisplayName = "Basic"
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeDFSUtilBasicData()


            'DFSUtil_Advanced.vb, Module: DFSUtil_Advanced 
            i += 1
            ReDim Preserve .Item(i)

            .Item(i).DisplayName = "Advanced"
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InietializeDFSUtilAdvancedData()


            'DFSUtil_Client_Side.vb, Module: DFSUtil_Client_Side 
            i += 1
            ReDim Preserve .Item(i)

            .Item(i).DisplayName = "Client Side"
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = InitializeDFSUtilOldCliClientSideData()


            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Help"
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_
            .Item(i).Switch = "/oldcli /?"
            .Item(i).ExecuteOnDBLClick = True
            .Item(i).Index = i

            ' Restores the counter so the caller's later siblings are placed at the caller's own
            ' depth.
            globalNextSyntaxPosition_ -= 1

            ' Four entries, indices 0 to 3, give Count 4.
            .Count = i + 1

            Return c
        End With
    End Function
End Module
