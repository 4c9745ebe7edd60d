''' <summary>
''' Builds the cache branch under the top level: Domain, Referral and Provider entries, each with
''' its own child collection, plus a closing Help item. It follows the same depth pattern as the top
''' level. It raises globalNextSyntaxPosition_ on entry, stamps that value on all four items and
''' lowers it before return, so the three child initializers produce items one level deeper.
''' </summary>
Module Initialize_DFSUtil_Cache_Data
    Function InitializeDFSUtilCacheData() As MyCommandItemCollection
        Dim result As New MyCommandItemCollection

        result.ExtractDataOfSelectedItemOnly = True
        result.CurrentlySelectedItemIndex = -1

        Dim index As Integer = -1

        ' Reached from the top-level Cache item, whose initializer has already raised the counter
        ' once, so these items sit one position after that item's.
        globalNextSyntaxPosition_ += 1

        index += 1
        ReDim Preserve result.Item(index)
        result.Item(index).DisplayName = "Domain"
        result.Item(index).Description = "View/Flush the Domain cache"
        result.Item(index).SyntaxPosition = globalNextSyntaxPosition_
        result.Item(index).Switch = "domain"
        result.Item(index).Index = index
        result.Item(index).SubCommandsCollection = _
            InitializeDFSUtilCacheDomainData()

        index += 1
        ReDim Preserve result.Item(index)
        result.Item(index).DisplayName = "Referral"
        result.Item(index).Description = "View/Flush the Referral cache"
        result.Item(index).SyntaxPosition = globalNextSyntaxPosition_
        result.Item(index).Switch = "referral"
        result.Item(index).Index = index
        result.Item(index).SubCommandsCollection = _
            InitializeDFSUtilCacheReferralData()

        index += 1
        ReDim Preserve result.Item(index)
        result.Item(index).DisplayName = "Provider"
        result.Item(index).Description = "View/Flush the Provider cache"
        result.Item(index).SyntaxPosition = globalNextSyntaxPosition_
        result.Item(index).Switch = "provider"
        result.Item(index).Index = index
        result.Item(index).SubCommandsCollection = _
            InitializeDFSUtilCacheProviderData()

        index += 1
        ReDim Preserve result.Item(index)
        result.Item(index).DisplayName = "Help"
        result.Item(index).SyntaxPosition = globalNextSyntaxPosition_
        result.Item(index).Switch = "/?"
        result.Item(index).ExecuteOnDBLClick = True
        result.Item(index).Index = index

        ' Four items in slots 0 to 3 give a Count of 4.
        result.Count = index + 1

        globalNextSyntaxPosition_ -= 1
        Return result
    End Function
End Module
