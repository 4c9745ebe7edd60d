''' <summary>
''' Builds the option list for one command as a collection of three items: the shared raw-return and
''' no-wrap switches, then the shared job switch. Each item is appended by growing Item one slot
''' with ReDim Preserve and writing that slot number into the item's Index, so Index always equals
''' array position. currentIndex starts at -1, and Count is derived from it only after the last
''' append, giving 3 here.
''' </summary>
Module BitsAdmin_GetPriority
    Function InitializeBitsAdminGetPriorityData() As MyCommandItemCollection
        InitializeBitsAdminGetPriorityData = Nothing
        InitializeBitsAdminGetPriorityData.ExtractDataOfSelectedItemOnly = False
        InitializeBitsAdminGetPriorityData.IsEndOfBranch = True
        InitializeBitsAdminGetPriorityData.CurrentlySelectedItemIndex = -1
        Dim myCommandItem As MyCommandItem = Nothing
        Dim currentIndex As Integer = -1
        Dim currenctSyntaxPosition As Integer

        '========================================================================
        currentIndex = currentIndex + 1
        ' The syntax counter starts at 4 but is stored only on the job item, which gets 5. The
        ' raw-return and no-wrap items keep whatever SyntaxPosition their own initializers return.
        currenctSyntaxPosition = 4

        ReDim Preserve InitializeBitsAdminGetPriorityData.Item(currentIndex)
        InitializeBitsAdminGetPriorityData.Item(currentIndex) = _BitsAdmin_RawReturn_Shared_Switch.InitializeBitsAdminRawReturnSharedSwitchData()
        InitializeBitsAdminGetPriorityData.Item(currentIndex).Index = currentIndex

        currentIndex = currentIndex + 1
        ReDim Preserve InitializeBitsAdminGetPriorityData.Item(currentIndex)
        InitializeBitsAdminGetPriorityData.Item(currentIndex) = _BitsAdmin_NoWrap_Shared_Switch.InitializeBitsAdminNoWrapSharedSwitchData()
        InitializeBitsAdminGetPriorityData.Item(currentIndex).Index = currentIndex


        '========================================================================
        currentIndex = currentIndex + 1
        currenctSyntaxPosition += 1

        ReDim Preserve InitializeBitsAdminGetPriorityData.Item(currentIndex)
        InitializeBitsAdminGetPriorityData.Item(currentIndex) = _BitsAdmin_Job_Shared_Switch.InitializeBitsAdminJobSharedSwitchData()
        InitializeBitsAdminGetPriorityData.Item(currentIndex).Index = currentIndex
        InitializeBitsAdminGetPriorityData.Item(currentIndex).SyntaxPosition = currenctSyntaxPosition

        '========================================================================
        InitializeBitsAdminGetPriorityData.Count = currentIndex + 1
    End Function
End Module
