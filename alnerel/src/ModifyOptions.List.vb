''' <summary>
''' Builds a four-item option list for this command: the shared raw-return and no-wrap switches,
''' then /allusers and /verbose check boxes defined here. Unlike the job-based lists, no shared job
''' item is added, so the local items sit at slots 2 and 3. Each append widens Item with ReDim
''' Preserve, and Index is set to the slot. Count is derived from currentIndex at the end.
''' </summary>
Module BitsAdmin_List
    Function InitializeBitsAdminListData() As MyCommandItemCollection
        InitializeBitsAdminListData = Nothing
        InitializeBitsAdminListData.ExtractDataOfSelectedItemOnly = False
        InitializeBitsAdminListData.IsEndOfBranch = True
        InitializeBitsAdminListData.CurrentlySelectedItemIndex = -1
        Dim myCommandItem As MyCommandItem = Nothing
        Dim currentIndex As Integer = -1
        Dim currenctSyntaxPosition As Integer

        '========================================================================
        currentIndex = currentIndex + 1
        ' With no job item, the first increment of this base of 4 goes to /allusers, which gets 5.
        ' /verbose gets 6.
        currenctSyntaxPosition = 4

        ReDim Preserve InitializeBitsAdminListData.Item(currentIndex)
        InitializeBitsAdminListData.Item(currentIndex) = _BitsAdmin_RawReturn_Shared_Switch.InitializeBitsAdminRawReturnSharedSwitchData()
        InitializeBitsAdminListData.Item(currentIndex).Index = currentIndex

        currentIndex = currentIndex + 1
        ReDim Preserve InitializeBitsAdminListData.Item(currentIndex)
        InitializeBitsAdminListData.Item(currentIndex) = _BitsAdmin_NoWrap_Shared_Switch.InitializeBitsAdminNoWrapSharedSwitchData()
        InitializeBitsAdminListData.Item(currentIndex).Index = currentIndex

        'allusers
        '----------------------------------------------------------------------
        myCommandItem = InitializeMyCommandItem()

        ' Getting a fresh item from InitializeMyCommandItem before each entry keeps fields set for
        ' an earlier entry from carrying into this one.
        currentIndex = currentIndex + 1
        currenctSyntaxPosition += 1
        myCommandItem.Index = currentIndex
        myCommandItem.DisplayName = "All Users"
        myCommandItem.Switch = "/allusers"
        myCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myCommandItem.SyntaxPosition = currenctSyntaxPosition

        ' Preserve keeps the raw-return and no-wrap items in slots 0 and 1 while slot 2 is added.
        ReDim Preserve InitializeBitsAdminListData.Item(currentIndex)
        InitializeBitsAdminListData.Item(currentIndex) = myCommandItem


        'verbose
        '----------------------------------------------------------------------
        myCommandItem = InitializeMyCommandItem()

        ' The second local entry lands in slot 3 with syntax position 6, so the final Count is 3 +
        ' 1 = 4.
        currentIndex = currentIndex + 1
        currenctSyntaxPosition += 1
        myCommandItem.Index = currentIndex
        myCommandItem.DisplayName = "Verbose"
        myCommandItem.Switch = "/verbose"
        myCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myCommandItem.SyntaxPosition = currenctSyntaxPosition

        ReDim Preserve InitializeBitsAdminListData.Item(currentIndex)
        InitializeBitsAdminListData.Item(currentIndex) = myCommandItem

        '========================================================================
        InitializeBitsAdminListData.Count = currentIndex + 1
    End Function
End Module
