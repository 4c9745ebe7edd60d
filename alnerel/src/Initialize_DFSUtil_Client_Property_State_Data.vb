''' <summary>
''' Builds the state branch under client property: a Display entry, an Active entry with the
''' required-fields leaf beneath it, and a Help item. It raises globalNextSyntaxPosition_ on entry
''' and lowers it before return. The three items therefore share one position, and the Active leaf
''' numbers its fields from one past it.
''' </summary>
Module Initialize_DFSUtil_Client_Property_State_Data
    Function InitializeDFSUtilClientPropertyStateData() As MyCommandItemCollection
        Dim result As New MyCommandItemCollection

        result.ExtractDataOfSelectedItemOnly = True
        result.CurrentlySelectedItemIndex = -1

        Dim index As Integer = -1

        globalNextSyntaxPosition_ += 1

        index += 1
        ReDim Preserve result.Item(index)
        ' Display sets neither a Description nor a Switch, unlike Active.
        result.Item(index).DisplayName = "Display"
        result.Item(index).SyntaxPosition = globalNextSyntaxPosition_
        result.Item(index).Index = index
        result.Item(index).SubCommandsCollection = _
            InitializeDFSUtilClientPropertyStateDisplayData()

        index += 1
        ReDim Preserve result.Item(index)
        result.Item(index).DisplayName = "Active"
        result.Item(index).Description = _
            "Set active target for the dfs namespace or link"
        result.Item(index).SyntaxPosition = _
            globalNextSyntaxPosition_
        result.Item(index).Switch = "active"
        result.Item(index).Index = index
        ' The Active leaf reads the counter while it is still raised here, so its first field
        ' lands one position after this item.
        result.Item(index).SubCommandsCollection = _
            InitializeDFSUtilClientPropertyStateActiveData()

        index += 1
        ReDim Preserve result.Item(index)
        result.Item(index).DisplayName = "Help"
        result.Item(index).SyntaxPosition = globalNextSyntaxPosition_
        result.Item(index).Switch = "/?"
        result.Item(index).ExecuteOnDBLClick = True
        result.Item(index).Index = index

        result.Count = index + 1

        globalNextSyntaxPosition_ -= 1
        Return result
    End Function

End Module
