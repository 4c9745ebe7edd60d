''' <summary>
''' Builds the client property branch, which holds a State entry with its own child collection and a
''' Help item.
''' </summary>
Module Initialize_DFSUtil_Client_Property_Data
    Function InitializeDFSUtilClientPropertyData() As MyCommandItemCollection
        Dim result As New MyCommandItemCollection

        result.ExtractDataOfSelectedItemOnly = True
        result.CurrentlySelectedItemIndex = -1

        Dim index As Integer = -1

        ' Raised here and lowered before return, as in every branch initializer, so State and Help
        ' share one position and the State children sit one level deeper.
        globalNextSyntaxPosition_ += 1

        index += 1
        ReDim Preserve result.Item(index)
        result.Item(index).DisplayName = "State"
        result.Item(index).Description = "Set/View state of a target for the dfs namespace or link"
        result.Item(index).SyntaxPosition = globalNextSyntaxPosition_
        result.Item(index).Switch = "state"
        result.Item(index).Index = index
        result.Item(index).SubCommandsCollection = _
            InitializeDFSUtilClientPropertyStateData()

        index += 1
        ReDim Preserve result.Item(index)
        result.Item(index).DisplayName = "Help"
        result.Item(index).SyntaxPosition = globalNextSyntaxPosition_
        result.Item(index).Switch = "/?"
        result.Item(index).ExecuteOnDBLClick = True
        result.Item(index).Index = index

        ' Two items in slots 0 and 1 give a Count of 2.
        result.Count = index + 1

        globalNextSyntaxPosition_ -= 1
        Return result
    End Function

End Module
