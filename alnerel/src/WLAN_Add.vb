''' <summary>
''' Builds the netsh WLAN add menu of filter, profile and help entries, growing the item array by
''' one slot per entry and setting Count from the last index. All three share one syntax position,
''' taken by raising the shared globalNextSyntaxPosition_ once on entry. The filter and profile
''' sub-menus are built immediately and raise that counter again, so it is reset before each entry.
''' </summary>
Module WLAN_Add

    Public Function InitializeNetshWLANAddData() As MyCommandItemCollection
        With InitializeNetshWLANAddData
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1 ' no item selected

            Dim CurrentItemIndex As Integer = -1
            globalNextSyntaxPosition_ += 1
            ' Example: if the counter is 3 on entry it becomes 4, and every entry here takes
            ' position 4. The counter is back at 4 when the function returns.
            Dim CurrentItemSyntaxPosition As Integer = globalNextSyntaxPosition_

            CurrentItemIndex += 1
            globalNextSyntaxPosition_ = CurrentItemSyntaxPosition
            ReDim Preserve .Item(CurrentItemIndex)
            .Item(CurrentItemIndex).DisplayName = "filter"
            .Item(CurrentItemIndex).FullName = "Add a wireless network, by Service Set Identifier (SSID), to the wireless allowed or blocked list"
            .Item(CurrentItemIndex).SyntaxPosition = CurrentItemSyntaxPosition
            .Item(CurrentItemIndex).Switch = "filter"
            .Item(CurrentItemIndex).Index = CurrentItemIndex
            .Item(CurrentItemIndex).SubCommandsCollection = WLAN_Add_Filter.InitializeNetshWLANAddFilterData

            CurrentItemIndex += 1
            ' Without this reset, the profile sub-menu would start from the value the filter
            ' sub-menu left behind, one higher than the filter sub-menu's start.
            globalNextSyntaxPosition_ = CurrentItemSyntaxPosition
            ReDim Preserve .Item(CurrentItemIndex)
            .Item(CurrentItemIndex).DisplayName = "profile"
            .Item(CurrentItemIndex).FullName = "Add a WLAN profile to the specified interface on the computer"
            .Item(CurrentItemIndex).SyntaxPosition = CurrentItemSyntaxPosition
            .Item(CurrentItemIndex).Switch = "profile"
            .Item(CurrentItemIndex).Index = CurrentItemIndex
            .Item(CurrentItemIndex).SubCommandsCollection = WLAN_Add_Profile.InitializeNetshWLANAddProfileData

            CurrentItemIndex += 1
            globalNextSyntaxPosition_ = CurrentItemSyntaxPosition
            ReDim Preserve .Item(CurrentItemIndex)
            .Item(CurrentItemIndex).DisplayName = "Help"
            .Item(CurrentItemIndex).SyntaxPosition = CurrentItemSyntaxPosition
            .Item(CurrentItemIndex).Switch = "?"
            .Item(CurrentItemIndex).Index = CurrentItemIndex
            .Item(CurrentItemIndex).ExecuteOnDBLClick = True

            ' Three entries leave CurrentItemIndex at 2, giving a Count of 3.
            .Count = CurrentItemIndex + 1
        End With
    End Function
End Module
