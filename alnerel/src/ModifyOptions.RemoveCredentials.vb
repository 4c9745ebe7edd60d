''' <summary>
''' Builds a five-item option list for this command. The shared raw-return, no-wrap and job switches
''' come first, then two locally defined required entries, "Target" and "Scheme", each a
''' TextAndComboBox with a fixed list of choices. Each choice list is filled into a local array,
''' attached to its item, and its count is written separately by hand. Items are appended with ReDim
''' Preserve, their Index set to the slot. Count is derived from currentIndex at the end, which
''' gives 5.
''' </summary>
Module BitsAdmin_RemoveCredentials
    Function InitializeBitsAdminRemoveCredentialsData() As MyCommandItemCollection
        InitializeBitsAdminRemoveCredentialsData = Nothing
        InitializeBitsAdminRemoveCredentialsData.ExtractDataOfSelectedItemOnly = False
        InitializeBitsAdminRemoveCredentialsData.IsEndOfBranch = True
        InitializeBitsAdminRemoveCredentialsData.CurrentlySelectedItemIndex = -1
        Dim myCommandItem As MyCommandItem = Nothing
        ' One array variable serves both choice lists. ReDim without Preserve allocates a new
        ' array each time, so the target item's list is not overwritten when the scheme entries
        ' are filled in later.
        Dim myComboBoxItemStruct() As MyComboBoxItemStruct

        Dim currentIndex As Integer = -1
        Dim currenctSyntaxPosition As Integer

        '========================================================================
        currentIndex = currentIndex + 1
        ' From this base of 4, the job item gets 5, the target entry 6 and the scheme entry 7.
        currenctSyntaxPosition = 4

        ReDim Preserve InitializeBitsAdminRemoveCredentialsData.Item(currentIndex)
        InitializeBitsAdminRemoveCredentialsData.Item(currentIndex) = _BitsAdmin_RawReturn_Shared_Switch.InitializeBitsAdminRawReturnSharedSwitchData()
        InitializeBitsAdminRemoveCredentialsData.Item(currentIndex).Index = currentIndex

        currentIndex = currentIndex + 1
        ReDim Preserve InitializeBitsAdminRemoveCredentialsData.Item(currentIndex)
        InitializeBitsAdminRemoveCredentialsData.Item(currentIndex) = _BitsAdmin_NoWrap_Shared_Switch.InitializeBitsAdminNoWrapSharedSwitchData()
        InitializeBitsAdminRemoveCredentialsData.Item(currentIndex).Index = currentIndex


        '========================================================================
        currentIndex = currentIndex + 1
        currenctSyntaxPosition += 1

        ReDim Preserve InitializeBitsAdminRemoveCredentialsData.Item(currentIndex)
        InitializeBitsAdminRemoveCredentialsData.Item(currentIndex) = _BitsAdmin_Job_Shared_Switch.InitializeBitsAdminJobSharedSwitchData()
        InitializeBitsAdminRemoveCredentialsData.Item(currentIndex).Index = currentIndex
        InitializeBitsAdminRemoveCredentialsData.Item(currentIndex).SyntaxPosition = currenctSyntaxPosition

        'targethost
        '----------------------------------------------------------------------
        myCommandItem = InitializeMyCommandItem()
        ' A fresh item from InitializeMyCommandItem keeps fields set for earlier entries from
        ' leaking into this one. The target entry takes slot 3 and syntax position 6.
        currentIndex = currentIndex + 1
        currenctSyntaxPosition += 1

        myCommandItem.Index = currentIndex
        myCommandItem.DisplayName = "Target"

        ' An upper bound of 1 makes two elements, at indices 0 and 1. That is why the Count below
        ' is 2.
        ReDim myComboBoxItemStruct(1)
        myComboBoxItemStruct(0).DisplayName = "Proxy"
        myComboBoxItemStruct(0).Switch = "proxy"
        myComboBoxItemStruct(1).DisplayName = "Server"
        myComboBoxItemStruct(1).Switch = "server"

        myCommandItem.ComboBoxItems.Item = myComboBoxItemStruct
        ' Count is written by hand and must equal the array's length. If a choice is added above
        ' without changing this number, the two fall out of step.
        myCommandItem.ComboBoxItems.Count = 2

        myCommandItem.IsRequired = True
        myCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myCommandItem.SyntaxPosition = currenctSyntaxPosition

        ReDim Preserve InitializeBitsAdminRemoveCredentialsData.Item(currentIndex)
        InitializeBitsAdminRemoveCredentialsData.Item(currentIndex) = myCommandItem

        'scheme
        '----------------------------------------------------------------------
        myCommandItem = InitializeMyCommandItem()
        ' The scheme entry takes slot 4 and syntax position 7, the last of both in this list.
        currentIndex = currentIndex + 1
        currenctSyntaxPosition += 1

        myCommandItem.Index = currentIndex
        myCommandItem.DisplayName = "Scheme"

        ' An upper bound of 4 gives five elements, 0 to 4, matching the Count of 5 set below. The
        ' target list attached earlier still points to its own two-element array.
        ReDim myComboBoxItemStruct(4)
        myComboBoxItemStruct(0).DisplayName = "Basic"
        myComboBoxItemStruct(0).Switch = "basic"
        myComboBoxItemStruct(1).DisplayName = "Digest"
        myComboBoxItemStruct(1).Switch = "digest"
        myComboBoxItemStruct(2).DisplayName = "NTLM"
        myComboBoxItemStruct(2).Switch = "ntlm"
        myComboBoxItemStruct(3).DisplayName = "negotiate"
        myComboBoxItemStruct(3).Switch = "negotiate"
        myComboBoxItemStruct(4).DisplayName = "Passport"
        myComboBoxItemStruct(4).Switch = "passport"

        ' This stores the new five-element array. The target item above keeps the two-element
        ' array it was given.
        myCommandItem.ComboBoxItems.Item = myComboBoxItemStruct
        myCommandItem.ComboBoxItems.Count = 5

        myCommandItem.IsRequired = True
        myCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myCommandItem.SyntaxPosition = currenctSyntaxPosition

        ' After this slot 4 append, Count becomes 4 + 1 = 5.
        ReDim Preserve InitializeBitsAdminRemoveCredentialsData.Item(currentIndex)
        InitializeBitsAdminRemoveCredentialsData.Item(currentIndex) = myCommandItem


        '========================================================================
        InitializeBitsAdminRemoveCredentialsData.Count = currentIndex + 1
    End Function
End Module
