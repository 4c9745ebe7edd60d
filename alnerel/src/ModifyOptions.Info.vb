''' <summary>
''' Builds the option list for this command with four items: the shared raw-return, no-wrap and job
''' switches, then a locally defined /verbose check box. Every append grows Item by one with ReDim
''' Preserve and sets Index to the new slot. Count is taken from currentIndex only after the last
''' append, which gives 4.
''' </summary>
Module BitsAdmin_Info
    Function InitializeBitsAdminInfoData() As MyCommandItemCollection
        InitializeBitsAdminInfoData = Nothing
        InitializeBitsAdminInfoData.ExtractDataOfSelectedItemOnly = False
        InitializeBitsAdminInfoData.IsEndOfBranch = True
        InitializeBitsAdminInfoData.CurrentlySelectedItemIndex = -1
        Dim myCommandItem As MyCommandItem = Nothing
        Dim currentIndex As Integer = -1
        Dim currenctSyntaxPosition As Integer

        '========================================================================
        currentIndex = currentIndex + 1
        ' Syntax positions continue from this base of 4. The job item takes 5 and the verbose item
        ' 6.
        currenctSyntaxPosition = 4

        ReDim Preserve InitializeBitsAdminInfoData.Item(currentIndex)
        InitializeBitsAdminInfoData.Item(currentIndex) = _BitsAdmin_RawReturn_Shared_Switch.InitializeBitsAdminRawReturnSharedSwitchData()
        InitializeBitsAdminInfoData.Item(currentIndex).Index = currentIndex

        currentIndex = currentIndex + 1
        ReDim Preserve InitializeBitsAdminInfoData.Item(currentIndex)
        InitializeBitsAdminInfoData.Item(currentIndex) = _BitsAdmin_NoWrap_Shared_Switch.InitializeBitsAdminNoWrapSharedSwitchData()
        InitializeBitsAdminInfoData.Item(currentIndex).Index = currentIndex


        '========================================================================
        currentIndex = currentIndex + 1
        currenctSyntaxPosition += 1

        ReDim Preserve InitializeBitsAdminInfoData.Item(currentIndex)
        InitializeBitsAdminInfoData.Item(currentIndex) = _BitsAdmin_Job_Shared_Switch.InitializeBitsAdminJobSharedSwitchData()
        InitializeBitsAdminInfoData.Item(currentIndex).Index = currentIndex
        InitializeBitsAdminInfoData.Item(currentIndex).SyntaxPosition = currenctSyntaxPosition


        'verbose
        '----------------------------------------------------------------------
        myCommandItem = InitializeMyCommandItem()

        ' The verbose entry advances both counters to slot 3 and syntax position 6, one past the
        ' job switch's 5.
        currentIndex = currentIndex + 1
        currenctSyntaxPosition += 1
        ' Index is set before the item is stored so that it matches the slot the item will occupy.
        myCommandItem.Index = currentIndex
        myCommandItem.DisplayName = "Verbose"
        myCommandItem.Switch = "/verbose"
        myCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myCommandItem.SyntaxPosition = currenctSyntaxPosition

        ' Item must grow before this assignment. Writing to slot 3 while its upper bound is still
        ' 2 would raise an index-out-of-range error.
        ReDim Preserve InitializeBitsAdminInfoData.Item(currentIndex)
        InitializeBitsAdminInfoData.Item(currentIndex) = myCommandItem

        '========================================================================
        InitializeBitsAdminInfoData.Count = currentIndex + 1
    End Function
End Module
