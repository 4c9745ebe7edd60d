''' <summary>
''' Four modules each build the parameter list for one wlan show subcommand (networks, drivers,
''' filters or profiles). Each list is a new MyCommandItemCollection marked as the end of a branch,
''' and none of its items gets a SubCommandsCollection. Each function reserves one base position by
''' advancing the shared globalNextSyntaxPosition_ by one, then gives its items consecutive
''' positions above that base without moving the global counter further. Input items come from
''' InitializeMyCommandItem and are appended by growing the Item array one slot at a time. Choice
''' items get combo box entries through IncrementComboIndex and SetComboBoxData, and every list ends
''' with a Help item whose switch is ? and sets Count to the last index plus one.
''' </summary>
Module WLAN_Show_Networks
    Public Function InitializeNetshWLANShowNetworksData() As MyCommandItemCollection
        Dim currentMyCommandItemCollection As New MyCommandItemCollection
        Dim currentMyCommandItem As MyCommandItem
        ' False here, unlike the WLAN_Set level, which sets it True.
        currentMyCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        currentMyCommandItemCollection.IsEndOfBranch = True
        currentMyCommandItemCollection.CurrentlySelectedItemIndex = -1

        currentMyCommandItem = New MyCommandItem()
        ' Slot counter starting at -1, so the first increment writes slot 0.
        Dim currentMyCommandItemIndex As Integer = -1
        Dim currentSyntaxPosition As Integer
        ' Only the base position comes from the shared counter. Entering with 6 leaves the global
        ' at 7, and the items below get 8, 9 and 10 because each one increments the local copy
        ' before use.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        currentSyntaxPosition = globalNextSyntaxPosition_

        currentMyCommandItem = InitializeMyCommandItem()
        currentMyCommandItemIndex = currentMyCommandItemIndex + 1
        ' The increment comes before the assignment, so the first item sits one above the base
        ' rather than on it.
        currentSyntaxPosition = currentSyntaxPosition + 1
        currentMyCommandItem.Index = currentMyCommandItemIndex
        currentMyCommandItem.DisplayName = "interface name"
        currentMyCommandItem.Switch = "interface="
        ' The interface name items in the networks, drivers and profiles lists all use the same
        ' group value 43.
        currentMyCommandItem.SharedValuesGroupIndex = 43
        currentMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        currentMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.NicName

        ' Every input item in these four lists sets AutoQuote and ConcatenateTextValueToPrevText
        ' True; the Help items set neither.
        currentMyCommandItem.AutoQuote = True
        currentMyCommandItem.ConcatenateTextValueToPrevText = True
        currentMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currentMyCommandItem.SyntaxPosition = currentSyntaxPosition

        ' Grow by one slot keeping earlier items, then store into the new slot, so the index and
        ' the array length stay in step.
        ReDim Preserve currentMyCommandItemCollection.Item(currentMyCommandItemIndex)
        currentMyCommandItemCollection.Item(currentMyCommandItemIndex) = currentMyCommandItem

        currentMyCommandItem = InitializeMyCommandItem()
        currentMyCommandItemIndex = currentMyCommandItemIndex + 1
        currentSyntaxPosition = currentSyntaxPosition + 1
        currentMyCommandItem.Index = currentMyCommandItemIndex
        currentMyCommandItem.DisplayName = "mode"
        currentMyCommandItem.Switch = "mode="
        currentMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' Called once with both flags True before any entry is added, and its result is not used.
        ' Each entry then takes its index from a call with both flags False, evaluated in call
        ' order, so ssid is added before bssid.
        IncrementComboIndex(True, True)
        SetComboBoxData(currentMyCommandItem.ComboBoxItems, "Service Set Identifier", "ssid", IncrementComboIndex(False, False))
        SetComboBoxData(currentMyCommandItem.ComboBoxItems, "Basic Service Set Identifier", "bssid", IncrementComboIndex(False, False))

        currentMyCommandItem.AutoQuote = True
        currentMyCommandItem.ConcatenateTextValueToPrevText = True
        currentMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currentMyCommandItem.SyntaxPosition = currentSyntaxPosition

        ReDim Preserve currentMyCommandItemCollection.Item(currentMyCommandItemIndex)
        currentMyCommandItemCollection.Item(currentMyCommandItemIndex) = currentMyCommandItem

        ' The Help item is built with New rather than InitializeMyCommandItem, and it is the only
        ' item here with ExecuteOnDBLClick and IsHelpItem set.
        currentMyCommandItem = New MyCommandItem()
        currentMyCommandItemIndex = currentMyCommandItemIndex + 1
        currentSyntaxPosition = currentSyntaxPosition + 1
        currentMyCommandItem.Index = currentMyCommandItemIndex
        currentMyCommandItem.DisplayName = "Help"
        currentMyCommandItem.Switch = "?"
        currentMyCommandItem.ExecuteOnDBLClick = True
        currentMyCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        currentMyCommandItem.IsHelpItem = True
        currentMyCommandItem.SyntaxPosition = currentSyntaxPosition

        ReDim Preserve currentMyCommandItemCollection.Item(currentMyCommandItemIndex)
        currentMyCommandItemCollection.Item(currentMyCommandItemIndex) = currentMyCommandItem

        ' Three items in slots 0 to 2 give Count 3.
        currentMyCommandItemCollection.Count = currentMyCommandItemIndex + 1
        InitializeNetshWLANShowNetworksData = currentMyCommandItemCollection
    End Function
End Module

''' <summary>
''' Same construction as the networks list, but only an interface name item comes before Help.
''' </summary>
Module WLAN_Show_Drivers
    Public Function InitializeNetshWLANShowDriversData() As MyCommandItemCollection
        Dim currentMyCommandItemCollection As New MyCommandItemCollection
        Dim currentMyCommandItem As MyCommandItem
        currentMyCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        currentMyCommandItemCollection.IsEndOfBranch = True
        currentMyCommandItemCollection.CurrentlySelectedItemIndex = -1

        currentMyCommandItem = New MyCommandItem()
        Dim currentMyCommandItemIndex As Integer = -1
        Dim currentSyntaxPosition As Integer
        ' Entering with the counter at 7 leaves it at 8; the interface item gets 9 and Help gets
        ' 10.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        currentSyntaxPosition = globalNextSyntaxPosition_

        currentMyCommandItem = InitializeMyCommandItem()
        currentMyCommandItemIndex = currentMyCommandItemIndex + 1
        currentSyntaxPosition = currentSyntaxPosition + 1
        currentMyCommandItem.Index = currentMyCommandItemIndex
        currentMyCommandItem.DisplayName = "interface name"
        currentMyCommandItem.Switch = "interface="
        ' Same group value as the interface items in the networks and profiles lists, so all three
        ' stay in step.
        currentMyCommandItem.SharedValuesGroupIndex = 43
        currentMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        currentMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.NicName

        currentMyCommandItem.AutoQuote = True
        currentMyCommandItem.ConcatenateTextValueToPrevText = True
        currentMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currentMyCommandItem.SyntaxPosition = currentSyntaxPosition

        ReDim Preserve currentMyCommandItemCollection.Item(currentMyCommandItemIndex)
        currentMyCommandItemCollection.Item(currentMyCommandItemIndex) = currentMyCommandItem

        ' Help is built with New here too, not with InitializeMyCommandItem.
        currentMyCommandItem = New MyCommandItem()
        currentMyCommandItemIndex = currentMyCommandItemIndex + 1
        currentSyntaxPosition = currentSyntaxPosition + 1
        currentMyCommandItem.Index = currentMyCommandItemIndex
        currentMyCommandItem.DisplayName = "Help"
        currentMyCommandItem.Switch = "?"
        currentMyCommandItem.ExecuteOnDBLClick = True
        currentMyCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        currentMyCommandItem.IsHelpItem = True
        currentMyCommandItem.SyntaxPosition = currentSyntaxPosition

        ReDim Preserve currentMyCommandItemCollection.Item(currentMyCommandItemIndex)
        currentMyCommandItemCollection.Item(currentMyCommandItemIndex) = currentMyCommandItem

        ' Two items in slots 0 and 1 give Count 2.
        currentMyCommandItemCollection.Count = currentMyCommandItemIndex + 1
        InitializeNetshWLANShowDriversData = currentMyCommandItemCollection
    End Function
End Module

''' <summary>
''' Same construction again, with one permission item whose combo box offers allow and block before
''' Help.
''' </summary>
Module WLAN_Show_Filters
    Public Function InitializeNetshWLANShowFiltersData() As MyCommandItemCollection
        Dim currentMyCommandItemCollection As New MyCommandItemCollection
        Dim currentMyCommandItem As MyCommandItem
        currentMyCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        currentMyCommandItemCollection.IsEndOfBranch = True
        currentMyCommandItemCollection.CurrentlySelectedItemIndex = -1

        currentMyCommandItem = New MyCommandItem()
        Dim currentMyCommandItemIndex As Integer = -1
        Dim currentSyntaxPosition As Integer
        ' One base position is reserved here as well; the permission item and Help take the next
        ' two values above it.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        currentSyntaxPosition = globalNextSyntaxPosition_

        currentMyCommandItem = InitializeMyCommandItem()
        currentMyCommandItemIndex = currentMyCommandItemIndex + 1
        currentSyntaxPosition = currentSyntaxPosition + 1
        currentMyCommandItem.Index = currentMyCommandItemIndex
        currentMyCommandItem.DisplayName = "permission"
        currentMyCommandItem.Switch = "permission="
        currentMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' Same sequence as the mode item in the networks list: one call with both flags True, then
        ' one call with both flags False for each entry's index, so allow comes before block.
        IncrementComboIndex(True, True)
        SetComboBoxData(currentMyCommandItem.ComboBoxItems, "allow", "allow", IncrementComboIndex(False, False))
        SetComboBoxData(currentMyCommandItem.ComboBoxItems, "block", "block", IncrementComboIndex(False, False))

        currentMyCommandItem.AutoQuote = True
        currentMyCommandItem.ConcatenateTextValueToPrevText = True
        currentMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currentMyCommandItem.SyntaxPosition = currentSyntaxPosition

        ReDim Preserve currentMyCommandItemCollection.Item(currentMyCommandItemIndex)
        currentMyCommandItemCollection.Item(currentMyCommandItemIndex) = currentMyCommandItem

        ' Help is built with New and the same help settings as in the other lists.
        currentMyCommandItem = New MyCommandItem()
        currentMyCommandItemIndex = currentMyCommandItemIndex + 1
        currentSyntaxPosition = currentSyntaxPosition + 1
        currentMyCommandItem.Index = currentMyCommandItemIndex
        currentMyCommandItem.DisplayName = "Help"
        currentMyCommandItem.Switch = "?"
        currentMyCommandItem.ExecuteOnDBLClick = True
        currentMyCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        currentMyCommandItem.IsHelpItem = True
        currentMyCommandItem.SyntaxPosition = currentSyntaxPosition

        ReDim Preserve currentMyCommandItemCollection.Item(currentMyCommandItemIndex)
        currentMyCommandItemCollection.Item(currentMyCommandItemIndex) = currentMyCommandItem

        ' Two items in slots 0 and 1 give Count 2.
        currentMyCommandItemCollection.Count = currentMyCommandItemIndex + 1
        InitializeNetshWLANShowFiltersData = currentMyCommandItemCollection
    End Function
End Module

''' <summary>
''' Takes a profile name and then an interface name before Help, so the name item holds the lower
''' syntax position.
''' </summary>
Module WLAN_Show_Profiles
    Public Function InitializeNetshWLANShowProfilesData() As MyCommandItemCollection
        Dim currentMyCommandItemCollection As New MyCommandItemCollection
        Dim currentMyCommandItem As MyCommandItem
        currentMyCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        currentMyCommandItemCollection.IsEndOfBranch = True
        currentMyCommandItemCollection.CurrentlySelectedItemIndex = -1

        currentMyCommandItem = New MyCommandItem()
        Dim currentMyCommandItemIndex As Integer = -1
        Dim currentSyntaxPosition As Integer
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        currentSyntaxPosition = globalNextSyntaxPosition_

        currentMyCommandItem = InitializeMyCommandItem()
        currentMyCommandItemIndex = currentMyCommandItemIndex + 1
        currentSyntaxPosition = currentSyntaxPosition + 1
        currentMyCommandItem.Index = currentMyCommandItemIndex
        ' Unlike the interface item that follows, the profile name item gets neither
        ' SharedValuesGroupIndex nor a browse dialog.
        currentMyCommandItem.DisplayName = "Profile Name"
        currentMyCommandItem.Switch = "name="
        currentMyCommandItem.InputControlType = InputControlTypeEnum.TextBox

        currentMyCommandItem.AutoQuote = True
        currentMyCommandItem.ConcatenateTextValueToPrevText = True
        currentMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currentMyCommandItem.SyntaxPosition = currentSyntaxPosition

        ReDim Preserve currentMyCommandItemCollection.Item(currentMyCommandItemIndex)
        currentMyCommandItemCollection.Item(currentMyCommandItemIndex) = currentMyCommandItem

        currentMyCommandItem = InitializeMyCommandItem()
        currentMyCommandItemIndex = currentMyCommandItemIndex + 1
        ' Second position above the base: with the counter at 3 on entry, the base is 4, the name
        ' gets 5, the interface 6 and Help 7.
        currentSyntaxPosition = currentSyntaxPosition + 1
        currentMyCommandItem.Index = currentMyCommandItemIndex
        currentMyCommandItem.DisplayName = "interface name"
        currentMyCommandItem.Switch = "interface="
        currentMyCommandItem.SharedValuesGroupIndex = 43
        currentMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        currentMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.NicName

        currentMyCommandItem.AutoQuote = True
        currentMyCommandItem.ConcatenateTextValueToPrevText = True
        currentMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currentMyCommandItem.SyntaxPosition = currentSyntaxPosition

        ReDim Preserve currentMyCommandItemCollection.Item(currentMyCommandItemIndex)
        currentMyCommandItemCollection.Item(currentMyCommandItemIndex) = currentMyCommandItem

        ' Help comes last here too and takes the highest position in this list.
        currentMyCommandItem = New MyCommandItem()
        currentMyCommandItemIndex = currentMyCommandItemIndex + 1
        currentSyntaxPosition = currentSyntaxPosition + 1
        currentMyCommandItem.Index = currentMyCommandItemIndex
        currentMyCommandItem.DisplayName = "Help"
        currentMyCommandItem.Switch = "?"
        currentMyCommandItem.ExecuteOnDBLClick = True
        currentMyCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        currentMyCommandItem.IsHelpItem = True
        currentMyCommandItem.SyntaxPosition = currentSyntaxPosition

        ReDim Preserve currentMyCommandItemCollection.Item(currentMyCommandItemIndex)
        currentMyCommandItemCollection.Item(currentMyCommandItemIndex) = currentMyCommandItem

        ' Three items in slots 0 to 2 give Count 3.
        currentMyCommandItemCollection.Count = currentMyCommandItemIndex + 1
        InitializeNetshWLANShowProfilesData = currentMyCommandItemCollection
    End Function
End Module
