''' <summary>
''' Builds the referral cache branch: View, Flush and Help, where View also carries a child
''' collection of further fields. Like its siblings, it raises globalNextSyntaxPosition_ on entry,
''' stamps that value on all three items and lowers it before return.
''' </summary>
Module Initialize_DFSUtil_Cache_Referral_Data
    Function InitializeDFSUtilCacheReferralData() As MyCommandItemCollection
        Dim result As New MyCommandItemCollection

        result.ExtractDataOfSelectedItemOnly = True
        result.CurrentlySelectedItemIndex = -1

        Dim index As Integer = -1

        globalNextSyntaxPosition_ += 1

        index += 1
        ReDim Preserve result.Item(index)
        result.Item(index).DisplayName = "View"
        result.Item(index).Description = "View the Referral cache"
        result.Item(index).SyntaxPosition = globalNextSyntaxPosition_
        result.Item(index).Switch = ""
        result.Item(index).Index = index
        ' View both runs on double-click and owns a child collection; that child is built while
        ' the counter is still raised, so its first field gets a position one past View's.
        result.Item(index).ExecuteOnDBLClick = True
        result.Item(index).SubCommandsCollection = _
            InitializeDFSUtilCacheReferralViewData()

        index += 1
        ReDim Preserve result.Item(index)
        result.Item(index).DisplayName = "Flush"
        result.Item(index).Description = "Flush the Referral cache"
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

        ' Three items in slots 0 to 2 give a Count of 3.
        result.Count = index + 1

        globalNextSyntaxPosition_ -= 1
        Return result
    End Function
End Module
