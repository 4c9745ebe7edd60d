''' <summary>
''' Builds the top-level menu for the association command, made of four alternatives. Show, Delete
''' and Associate each hand off to a child collection from InitializeAssocShowData,
''' InitializeAssocDeleteData or InitializeAssocAssociateData, while Help carries the "/?" switch
''' itself. ExtractDataOfSelectedItemOnly is True here, unlike in the leaf collections, and
''' CurrentlySelectedItemIndex starts at -1, which is not a valid array index.
''' </summary>
Module Assoc
    Function InitializeAssocData() As MyCommandItemCollection
        Dim oRet As New MyCommandItemCollection
        oRet.ExtractDataOfSelectedItemOnly = True
        oRet.CurrentlySelectedItemIndex = -1

        ' iTmpSyntaxPos is never incremented in this function, so all four alternatives share
        ' position 2. The child collections start their own counters at 2 and pre-increment them,
        ' which puts their first field at 3, after this choice.
        Dim iTmpIndex As Integer = -1, iTmpSyntaxPos As Integer = 2

        iTmpIndex += 1
        ' Elements are grown with ReDim Preserve and then filled in place, rather than built
        ' through InitializeMyCommandItem as the leaf collections do.
        ReDim Preserve oRet.Item(iTmpIndex)
        oRet.Item(iTmpIndex).DisplayName = "Show"
        oRet.Item(iTmpIndex).SyntaxPosition = iTmpSyntaxPos
        oRet.Item(iTmpIndex).Index = iTmpIndex
        oRet.Item(iTmpIndex).ExecuteOnDBLClick = True
        oRet.Item(iTmpIndex).SubCommandsCollection = InitializeAssocShowData()

        iTmpIndex += 1
        ReDim Preserve oRet.Item(iTmpIndex)
        oRet.Item(iTmpIndex).DisplayName = "Delete"
        oRet.Item(iTmpIndex).SyntaxPosition = iTmpSyntaxPos
        oRet.Item(iTmpIndex).Index = iTmpIndex
        oRet.Item(iTmpIndex).SubCommandsCollection = InitializeAssocDeleteData()

        iTmpIndex += 1
        ReDim Preserve oRet.Item(iTmpIndex)
        oRet.Item(iTmpIndex).DisplayName = "Associate"
        oRet.Item(iTmpIndex).SyntaxPosition = iTmpSyntaxPos
        oRet.Item(iTmpIndex).Index = iTmpIndex
        oRet.Item(iTmpIndex).SubCommandsCollection = InitializeAssocAssociateData()

        iTmpIndex += 1
        ReDim Preserve oRet.Item(iTmpIndex)
        oRet.Item(iTmpIndex).DisplayName = "Help"
        oRet.Item(iTmpIndex).SyntaxPosition = iTmpSyntaxPos
        oRet.Item(iTmpIndex).Switch = "/?"
        oRet.Item(iTmpIndex).Index = iTmpIndex
        oRet.Item(iTmpIndex).ExecuteOnDBLClick = True

        ' iTmpIndex ends at 3 after four appends, so Count is 4.
        oRet.Count = iTmpIndex + 1

        Return oRet
    End Function
End Module
