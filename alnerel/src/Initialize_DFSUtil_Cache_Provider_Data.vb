''' <summary>
''' Builds the View, Flush and Help choices for the provider cache, laid out like the domain cache
''' branch: there are no child collections, and every item runs on double-click. The three items
''' share the SyntaxPosition produced by raising globalNextSyntaxPosition_ on entry, and the counter
''' is lowered before return so the caller's depth is unchanged.
''' </summary>
Module Initialize_DFSUtil_Cache_Provider_Data
    Function InitializeDFSUtilCacheProviderData() As MyCommandItemCollection
        Dim result As New MyCommandItemCollection

        result.ExtractDataOfSelectedItemOnly = True
        result.CurrentlySelectedItemIndex = -1

        Dim index As Integer = -1

        ' The depth is raised before the first item is stamped; with the counter at 2 on entry,
        ' View, Flush and Help all get 3.
        globalNextSyntaxPosition_ += 1

        index += 1
        ReDim Preserve result.Item(index)
        result.Item(index).DisplayName = "View"
        result.Item(index).Description = "View the Provider cache"
        result.Item(index).SyntaxPosition = globalNextSyntaxPosition_
        result.Item(index).Switch = ""
        result.Item(index).Index = index
        result.Item(index).ExecuteOnDBLClick = True

        index += 1
        ReDim Preserve result.Item(index)
        result.Item(index).DisplayName = "Flush"
        result.Item(index).Description = "Flush the Provider cache"
        result.Item(index).SyntaxPosition = globalNextSyntaxPosition_
        result.Item(index).Switch = "flush"
        result.Item(index).Index = index
        result.Item(index).ExecuteOnDBLClick = True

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
