''' <summary>
''' Builds the switch collection for this command out of three shared items: raw-return, no-wrap and
''' job. Slots are filled in order from 0. Each time, ReDim Preserve enlarges Item by one before the
''' item is stored, and its Index is reset to that slot so the collection and the item agree on
''' position. The function ends by setting Count to currentIndex + 1, which is 3.
''' </summary>
Module BitsAdmin_GetReplyFileName
    Function InitializeBitsAdminGetReplyFileNameData() As MyCommandItemCollection
        InitializeBitsAdminGetReplyFileNameData = Nothing
        InitializeBitsAdminGetReplyFileNameData.ExtractDataOfSelectedItemOnly = False
        InitializeBitsAdminGetReplyFileNameData.IsEndOfBranch = True
        ' -1 is outside the 0 to 2 range of slots created below.
        InitializeBitsAdminGetReplyFileNameData.CurrentlySelectedItemIndex = -1
        Dim myCommandItem As MyCommandItem = Nothing
        Dim currentIndex As Integer = -1
        Dim currenctSyntaxPosition As Integer

        '========================================================================
        currentIndex = currentIndex + 1
        currenctSyntaxPosition = 4

        ReDim Preserve InitializeBitsAdminGetReplyFileNameData.Item(currentIndex)
        InitializeBitsAdminGetReplyFileNameData.Item(currentIndex) = _BitsAdmin_RawReturn_Shared_Switch.InitializeBitsAdminRawReturnSharedSwitchData()
        InitializeBitsAdminGetReplyFileNameData.Item(currentIndex).Index = currentIndex

        currentIndex = currentIndex + 1
        ReDim Preserve InitializeBitsAdminGetReplyFileNameData.Item(currentIndex)
        InitializeBitsAdminGetReplyFileNameData.Item(currentIndex) = _BitsAdmin_NoWrap_Shared_Switch.InitializeBitsAdminNoWrapSharedSwitchData()
        InitializeBitsAdminGetReplyFileNameData.Item(currentIndex).Index = currentIndex


        '========================================================================
        currentIndex = currentIndex + 1
        ' The counter moves from 4 to 5 here. The job item below is the only one that receives it.
        currenctSyntaxPosition += 1

        ReDim Preserve InitializeBitsAdminGetReplyFileNameData.Item(currentIndex)
        InitializeBitsAdminGetReplyFileNameData.Item(currentIndex) = _BitsAdmin_Job_Shared_Switch.InitializeBitsAdminJobSharedSwitchData()
        InitializeBitsAdminGetReplyFileNameData.Item(currentIndex).Index = currentIndex
        ' The raw-return and no-wrap items keep the SyntaxPosition their initializers gave them,
        ' since this function sets none for them.
        InitializeBitsAdminGetReplyFileNameData.Item(currentIndex).SyntaxPosition = currenctSyntaxPosition

        '========================================================================
        InitializeBitsAdminGetReplyFileNameData.Count = currentIndex + 1
    End Function
End Module
