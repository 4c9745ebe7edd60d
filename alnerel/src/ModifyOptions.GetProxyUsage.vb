''' <summary>
''' Returns the command's switch list as a MyCommandItemCollection holding three shared items:
''' raw-return at slot 0, no-wrap at slot 1 and job at slot 2. Each item is added by enlarging Item
''' with ReDim Preserve and then setting its Index to match its slot. Count is filled in last from
''' currentIndex, so any item added later must come before that line.
''' </summary>
Module BitsAdmin_GetProxyUsage
    Function InitializeBitsAdminGetProxyUsageData() As MyCommandItemCollection
        InitializeBitsAdminGetProxyUsageData = Nothing
        InitializeBitsAdminGetProxyUsageData.ExtractDataOfSelectedItemOnly = False
        InitializeBitsAdminGetProxyUsageData.IsEndOfBranch = True
        InitializeBitsAdminGetProxyUsageData.CurrentlySelectedItemIndex = -1
        Dim myCommandItem As MyCommandItem = Nothing
        Dim currentIndex As Integer = -1
        Dim currenctSyntaxPosition As Integer

        '========================================================================
        currentIndex = currentIndex + 1
        ' The value 4 is a base. It is only used after the increment further down, which gives the
        ' job item a position of 5.
        currenctSyntaxPosition = 4

        ReDim Preserve InitializeBitsAdminGetProxyUsageData.Item(currentIndex)
        InitializeBitsAdminGetProxyUsageData.Item(currentIndex) = _BitsAdmin_RawReturn_Shared_Switch.InitializeBitsAdminRawReturnSharedSwitchData()
        InitializeBitsAdminGetProxyUsageData.Item(currentIndex).Index = currentIndex

        currentIndex = currentIndex + 1
        ReDim Preserve InitializeBitsAdminGetProxyUsageData.Item(currentIndex)
        InitializeBitsAdminGetProxyUsageData.Item(currentIndex) = _BitsAdmin_NoWrap_Shared_Switch.InitializeBitsAdminNoWrapSharedSwitchData()
        InitializeBitsAdminGetProxyUsageData.Item(currentIndex).Index = currentIndex


        '========================================================================
        currentIndex = currentIndex + 1
        currenctSyntaxPosition += 1

        ReDim Preserve InitializeBitsAdminGetProxyUsageData.Item(currentIndex)
        InitializeBitsAdminGetProxyUsageData.Item(currentIndex) = _BitsAdmin_Job_Shared_Switch.InitializeBitsAdminJobSharedSwitchData()
        InitializeBitsAdminGetProxyUsageData.Item(currentIndex).Index = currentIndex
        ' The job item's SyntaxPosition is assigned after its Index. Neither of the two shared
        ' items above gets a SyntaxPosition from this function.
        InitializeBitsAdminGetProxyUsageData.Item(currentIndex).SyntaxPosition = currenctSyntaxPosition

        '========================================================================
        InitializeBitsAdminGetProxyUsageData.Count = currentIndex + 1
    End Function
End Module
