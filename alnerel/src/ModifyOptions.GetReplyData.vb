''' <summary>
''' Produces this command's three switch items: the shared raw-return, no-wrap and job items, copied
''' in from their initializers. Every append runs the same steps: increment currentIndex, widen Item
''' with ReDim Preserve, store the item and overwrite its Index with the new slot. The final Count
''' of 3 is derived from currentIndex + 1 rather than counted separately.
''' </summary>
Module BitsAdmin_GetReplyData
    Function InitializeBitsAdminGetReplyDataData() As MyCommandItemCollection
        InitializeBitsAdminGetReplyDataData = Nothing
        InitializeBitsAdminGetReplyDataData.ExtractDataOfSelectedItemOnly = False
        InitializeBitsAdminGetReplyDataData.IsEndOfBranch = True
        InitializeBitsAdminGetReplyDataData.CurrentlySelectedItemIndex = -1
        Dim myCommandItem As MyCommandItem = Nothing
        Dim currentIndex As Integer = -1
        Dim currenctSyntaxPosition As Integer

        '========================================================================
        currentIndex = currentIndex + 1
        ' The base syntax position is 4. Only the job item takes a position, at 5, after the
        ' increment below.
        currenctSyntaxPosition = 4

        ReDim Preserve InitializeBitsAdminGetReplyDataData.Item(currentIndex)
        InitializeBitsAdminGetReplyDataData.Item(currentIndex) = _BitsAdmin_RawReturn_Shared_Switch.InitializeBitsAdminRawReturnSharedSwitchData()
        InitializeBitsAdminGetReplyDataData.Item(currentIndex).Index = currentIndex

        currentIndex = currentIndex + 1
        ReDim Preserve InitializeBitsAdminGetReplyDataData.Item(currentIndex)
        InitializeBitsAdminGetReplyDataData.Item(currentIndex) = _BitsAdmin_NoWrap_Shared_Switch.InitializeBitsAdminNoWrapSharedSwitchData()
        InitializeBitsAdminGetReplyDataData.Item(currentIndex).Index = currentIndex


        '========================================================================
        currentIndex = currentIndex + 1
        currenctSyntaxPosition += 1

        ReDim Preserve InitializeBitsAdminGetReplyDataData.Item(currentIndex)
        ' Writing to slot 2 needs the ReDim Preserve just above. Assigning past Item's previous
        ' upper bound of 1 would raise an index-out-of-range error.
        InitializeBitsAdminGetReplyDataData.Item(currentIndex) = _BitsAdmin_Job_Shared_Switch.InitializeBitsAdminJobSharedSwitchData()
        InitializeBitsAdminGetReplyDataData.Item(currentIndex).Index = currentIndex
        InitializeBitsAdminGetReplyDataData.Item(currentIndex).SyntaxPosition = currenctSyntaxPosition

        '========================================================================
        InitializeBitsAdminGetReplyDataData.Count = currentIndex + 1
    End Function
End Module
