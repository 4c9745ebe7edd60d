''' <summary>
''' Assembles a three-item MyCommandItemCollection for this command from shared switch initializers:
''' raw-return, no-wrap and job, in that order. The array grows by one slot per item with ReDim
''' Preserve. Each item's Index is set to the slot it lands in. currentIndex tracks the last filled
''' slot, so the closing Count assignment turns its final value of 2 into 3.
''' </summary>
Module BitsAdmin_GetProxyList
    Function InitializeBitsAdminGetProxyListData() As MyCommandItemCollection
        InitializeBitsAdminGetProxyListData = Nothing
        InitializeBitsAdminGetProxyListData.ExtractDataOfSelectedItemOnly = False
        InitializeBitsAdminGetProxyListData.IsEndOfBranch = True
        InitializeBitsAdminGetProxyListData.CurrentlySelectedItemIndex = -1
        Dim myCommandItem As MyCommandItem = Nothing
        Dim currentIndex As Integer = -1
        Dim currenctSyntaxPosition As Integer

        '========================================================================
        currentIndex = currentIndex + 1
        currenctSyntaxPosition = 4

        ' Preserve matters here: a plain ReDim would discard the items already stored in the
        ' earlier slots.
        ReDim Preserve InitializeBitsAdminGetProxyListData.Item(currentIndex)
        InitializeBitsAdminGetProxyListData.Item(currentIndex) = _BitsAdmin_RawReturn_Shared_Switch.InitializeBitsAdminRawReturnSharedSwitchData()
        InitializeBitsAdminGetProxyListData.Item(currentIndex).Index = currentIndex

        currentIndex = currentIndex + 1
        ReDim Preserve InitializeBitsAdminGetProxyListData.Item(currentIndex)
        InitializeBitsAdminGetProxyListData.Item(currentIndex) = _BitsAdmin_NoWrap_Shared_Switch.InitializeBitsAdminNoWrapSharedSwitchData()
        InitializeBitsAdminGetProxyListData.Item(currentIndex).Index = currentIndex


        '========================================================================
        currentIndex = currentIndex + 1
        currenctSyntaxPosition += 1

        ReDim Preserve InitializeBitsAdminGetProxyListData.Item(currentIndex)
        InitializeBitsAdminGetProxyListData.Item(currentIndex) = _BitsAdmin_Job_Shared_Switch.InitializeBitsAdminJobSharedSwitchData()
        InitializeBitsAdminGetProxyListData.Item(currentIndex).Index = currentIndex
        ' The counter went from 4 to 5, so the job item is the only one here stamped with a syntax
        ' position, and that position is 5.
        InitializeBitsAdminGetProxyListData.Item(currentIndex).SyntaxPosition = currenctSyntaxPosition

        '========================================================================
        InitializeBitsAdminGetProxyListData.Count = currentIndex + 1
    End Function
End Module
