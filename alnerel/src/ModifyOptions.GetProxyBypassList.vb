''' <summary>
''' Fills a MyCommandItemCollection with the switches this command accepts: the shared raw-return
''' and no-wrap items first, then the shared job item. Each append bumps currentIndex and grows Item
''' with ReDim Preserve so earlier entries survive. It then writes the slot number into the item's
''' Index. Count is computed at the end as currentIndex + 1, which is 3.
''' </summary>
Module BitsAdmin_GetProxyBypassList
    Function InitializeBitsAdminGetProxyBypassListData() As MyCommandItemCollection
        InitializeBitsAdminGetProxyBypassListData = Nothing
        InitializeBitsAdminGetProxyBypassListData.ExtractDataOfSelectedItemOnly = False
        InitializeBitsAdminGetProxyBypassListData.IsEndOfBranch = True
        ' -1 lies outside Item's final range of 0 to 2, so this stored index refers to none of the
        ' items built below.
        InitializeBitsAdminGetProxyBypassListData.CurrentlySelectedItemIndex = -1
        Dim myCommandItem As MyCommandItem = Nothing
        Dim currentIndex As Integer = -1
        Dim currenctSyntaxPosition As Integer

        '========================================================================
        currentIndex = currentIndex + 1
        currenctSyntaxPosition = 4

        ReDim Preserve InitializeBitsAdminGetProxyBypassListData.Item(currentIndex)
        InitializeBitsAdminGetProxyBypassListData.Item(currentIndex) = _BitsAdmin_RawReturn_Shared_Switch.InitializeBitsAdminRawReturnSharedSwitchData()
        InitializeBitsAdminGetProxyBypassListData.Item(currentIndex).Index = currentIndex

        currentIndex = currentIndex + 1
        ReDim Preserve InitializeBitsAdminGetProxyBypassListData.Item(currentIndex)
        InitializeBitsAdminGetProxyBypassListData.Item(currentIndex) = _BitsAdmin_NoWrap_Shared_Switch.InitializeBitsAdminNoWrapSharedSwitchData()
        InitializeBitsAdminGetProxyBypassListData.Item(currentIndex).Index = currentIndex


        '========================================================================
        currentIndex = currentIndex + 1
        currenctSyntaxPosition += 1

        ReDim Preserve InitializeBitsAdminGetProxyBypassListData.Item(currentIndex)
        InitializeBitsAdminGetProxyBypassListData.Item(currentIndex) = _BitsAdmin_Job_Shared_Switch.InitializeBitsAdminJobSharedSwitchData()
        InitializeBitsAdminGetProxyBypassListData.Item(currentIndex).Index = currentIndex
        ' Only the job item receives a SyntaxPosition in this function, 4 + 1 = 5. The two items
        ' above keep the value set by their own initializers.
        InitializeBitsAdminGetProxyBypassListData.Item(currentIndex).SyntaxPosition = currenctSyntaxPosition

        '========================================================================
        InitializeBitsAdminGetProxyBypassListData.Count = currentIndex + 1
    End Function
End Module
