''' <summary>
''' Builds a four-item option list for this command: the shared raw-return and no-wrap switches, an
''' /allusers check box and a /refresh entry defined locally. No shared job item is included. Items
''' are appended in slot order, each widening Item with ReDim Preserve and taking its slot as Index.
''' Count is set from currentIndex after the last append, giving 4.
''' </summary>
Module BitsAdmin_Monitor
    Function InitializeBitsAdminMonitorData() As MyCommandItemCollection
        InitializeBitsAdminMonitorData = Nothing
        InitializeBitsAdminMonitorData.ExtractDataOfSelectedItemOnly = False
        InitializeBitsAdminMonitorData.IsEndOfBranch = True
        InitializeBitsAdminMonitorData.CurrentlySelectedItemIndex = -1
        Dim myCommandItem As MyCommandItem = Nothing
        Dim currentIndex As Integer = -1
        Dim currenctSyntaxPosition As Integer

        '========================================================================
        currentIndex = currentIndex + 1
        ' The base of 4 is first used by /allusers at 5 and then by /refresh at 6. The two shared
        ' items get no position here.
        currenctSyntaxPosition = 4

        ReDim Preserve InitializeBitsAdminMonitorData.Item(currentIndex)
        InitializeBitsAdminMonitorData.Item(currentIndex) = _BitsAdmin_RawReturn_Shared_Switch.InitializeBitsAdminRawReturnSharedSwitchData()
        InitializeBitsAdminMonitorData.Item(currentIndex).Index = currentIndex

        currentIndex = currentIndex + 1
        ReDim Preserve InitializeBitsAdminMonitorData.Item(currentIndex)
        InitializeBitsAdminMonitorData.Item(currentIndex) = _BitsAdmin_NoWrap_Shared_Switch.InitializeBitsAdminNoWrapSharedSwitchData()
        InitializeBitsAdminMonitorData.Item(currentIndex).Index = currentIndex

        'allusers
        '----------------------------------------------------------------------
        myCommandItem = InitializeMyCommandItem()

        ' The /allusers entry goes into slot 2, right after the two shared switches, with syntax
        ' position 5.
        currentIndex = currentIndex + 1
        currenctSyntaxPosition += 1
        myCommandItem.Index = currentIndex
        myCommandItem.DisplayName = "All Users"
        myCommandItem.Switch = "/allusers"
        myCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myCommandItem.SyntaxPosition = currenctSyntaxPosition

        ReDim Preserve InitializeBitsAdminMonitorData.Item(currentIndex)
        InitializeBitsAdminMonitorData.Item(currentIndex) = myCommandItem


        'refresh
        '----------------------------------------------------------------------
        myCommandItem = InitializeMyCommandItem()

        ' The /refresh entry is slot 3 with syntax position 6. It uses a TextBox control type,
        ' whereas the other local item uses CheckBox.
        currentIndex = currentIndex + 1
        currenctSyntaxPosition += 1
        myCommandItem.Index = currentIndex
        myCommandItem.DisplayName = "Refresh Rate"
        myCommandItem.Switch = "/refresh"
        myCommandItem.InputControlType = InputControlTypeEnum.TextBox
        myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myCommandItem.SyntaxPosition = currenctSyntaxPosition

        ' Item's upper bound is 2 until this ReDim Preserve runs, so it must come before the slot
        ' 3 assignment.
        ReDim Preserve InitializeBitsAdminMonitorData.Item(currentIndex)
        InitializeBitsAdminMonitorData.Item(currentIndex) = myCommandItem

        '========================================================================
        InitializeBitsAdminMonitorData.Count = currentIndex + 1
    End Function
End Module
