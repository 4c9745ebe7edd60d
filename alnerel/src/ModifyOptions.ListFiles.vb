''' <summary>
''' Builds the option list for the list-files query: the shared raw-return and no-wrap switches in
''' slots 0 and 1, then the shared job switch in slot 2. Each shared item's Index is overwritten to
''' match its slot. Count ends at 3, with no item selected.
''' </summary>
Module BitsAdmin_ListFiles
    Function InitializeBitsAdminListFilesData() As MyCommandItemCollection
        InitializeBitsAdminListFilesData = Nothing
        InitializeBitsAdminListFilesData.ExtractDataOfSelectedItemOnly = False
        InitializeBitsAdminListFilesData.IsEndOfBranch = True
        InitializeBitsAdminListFilesData.CurrentlySelectedItemIndex = -1
        Dim myCommandItem As MyCommandItem = Nothing
        Dim currentIndex As Integer = -1
        Dim currenctSyntaxPosition As Integer

        '========================================================================
        currentIndex = currentIndex + 1
        ' Set one below the job switch's position; the raw-return and no-wrap items keep the
        ' positions their own initializers give.
        currenctSyntaxPosition = 4

        ReDim Preserve InitializeBitsAdminListFilesData.Item(currentIndex)
        InitializeBitsAdminListFilesData.Item(currentIndex) = _BitsAdmin_RawReturn_Shared_Switch.InitializeBitsAdminRawReturnSharedSwitchData()
        InitializeBitsAdminListFilesData.Item(currentIndex).Index = currentIndex

        currentIndex = currentIndex + 1
        ' Preserve keeps slot 0 while the array grows to two slots.
        ReDim Preserve InitializeBitsAdminListFilesData.Item(currentIndex)
        InitializeBitsAdminListFilesData.Item(currentIndex) = _BitsAdmin_NoWrap_Shared_Switch.InitializeBitsAdminNoWrapSharedSwitchData()
        InitializeBitsAdminListFilesData.Item(currentIndex).Index = currentIndex


        '========================================================================
        currentIndex = currentIndex + 1
        currenctSyntaxPosition += 1

        ReDim Preserve InitializeBitsAdminListFilesData.Item(currentIndex)
        InitializeBitsAdminListFilesData.Item(currentIndex) = _BitsAdmin_Job_Shared_Switch.InitializeBitsAdminJobSharedSwitchData()
        InitializeBitsAdminListFilesData.Item(currentIndex).Index = currentIndex
        ' 4 plus one gives the job switch position 5; no other item here takes a position from
        ' this counter.
        InitializeBitsAdminListFilesData.Item(currentIndex).SyntaxPosition = currenctSyntaxPosition

        '========================================================================
        InitializeBitsAdminListFilesData.Count = currentIndex + 1
    End Function
End Module
