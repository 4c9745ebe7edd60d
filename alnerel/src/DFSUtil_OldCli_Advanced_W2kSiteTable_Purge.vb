Module DFSUtil_OldCli_Advanced_W2kSiteTable_Purge
    ''' <summary>
    ''' W2kSiteTable calls this builder separately for its Purge, Show and Update entries, so a
    ''' change here affects all three.
    ''' </summary>
    Public Function InitializeDFSUtilAdvancedW2kSiteTablePurgeData() As MyCommandItemCollection

        ' allocate a new myCommandItemCollection structure
        Dim myDfsUtilAdvW2kSiteTblPurgeItmsColStr As New MyCommandItemCollection

        With myDfsUtilAdvW2kSiteTblPurgeItmsColStr

            ' no need to display all of the details for each item 
            ' in this collection
            .ExtractDataOfSelectedItemOnly = False

            .IsEndOfBranch = True

            .CurrentlySelectedItemIndex = -1

            Dim myCommandItemStr As New MyCommandItem

            Dim nIndex As Integer = -1

            Dim localSyntaxPos As Integer = globalNextSyntaxPosition_

            ' the dfsname server name (this is shared among many syntax commands)
            nIndex += 1
            ReDim Preserve .Item(nIndex)
            .Item(nIndex) = InitializeDFSUtilDFSNameSharedSwitchData()

            .Item(nIndex).index = nIndex
            .Item(nIndex).SyntaxPosition = localSyntaxPos

            ' ==============================================================
            ' quick check help section
            ' ==============================================================

            ' add the help entry item
            nIndex += 1
            ' update this item syntax position
            localSyntaxPos += 2
            ' The +2 leaves the slot for the parent switch at globalNextSyntaxPosition_ + 1. The help
            ' entry is filled in place on the new slot rather than starting from
            ' InitializeMyCommandItem.
            ReDim Preserve .Item(nIndex)
            .Item(nIndex).index = nIndex
            .Item(nIndex).DisplayName = "Help"
            .Item(nIndex).Switch = "/?"
            .Item(nIndex).ExecuteOnDBLClick = True
            .Item(nIndex).PermanentBgColor = globalHelpItemBackgroundColoR_
            .Item(nIndex).IsHelpItem = True
            .Item(nIndex).SyntaxPosition = localSyntaxPos

            ' Two items, so the count is 2.
            .Count = (nIndex + 1)
        End With

        Return myDfsUtilAdvW2kSiteTblPurgeItmsColStr

    End Function
End Module
