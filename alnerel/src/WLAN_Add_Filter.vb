''' <summary>
''' Builds the input list for netsh WLAN add filter: a permission combo, an SSID text box carrying a
''' dependency policy on the permission values, a network type combo and a help item. Each item is
''' set up on a scratch MyCommandItem and then stored into the next slot of a growing array. The
''' items take consecutive syntax positions starting two past the shared counter's entry value. The
''' collection is marked end of branch and returned from the explicitly created local.
''' </summary>
Module WLAN_Add_Filter

    Public Function InitializeNetshWLANAddFilterData() As MyCommandItemCollection
        Dim FilterCommandData As New MyCommandItemCollection

        With FilterCommandData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1 ' no item selected

            Dim ItemData As New MyCommandItem
            Dim CurrentItemIndex As Integer = -1
            globalNextSyntaxPosition_ += 1
            ' The shared counter is raised by one and left there, and only the local copy advances
            ' per item. With the counter at 5 on entry, it ends at 6 and the items take positions
            ' 7, 8 and 9, with help at 10.
            Dim CurrentItemSyntaxPosition As Integer = globalNextSyntaxPosition_

            ' ItemData is reassigned from InitializeMyCommandItem before each item, and each item
            ' is stored into the array only after its With block ends.
            ItemData = InitializeMyCommandItem
            With ItemData
                CurrentItemIndex += 1
                CurrentItemSyntaxPosition += 1
                .Index = CurrentItemIndex
                .DisplayName = "permission"
                .Switch = "permission="
                .InputControlType = InputControlTypeEnum.ComboBox
                .IsRequired = True
                ' IncrementComboIndex(True, True) precedes the entries of each combo, and every
                ' entry takes its index from IncrementComboIndex(False, False) in call order.
                IncrementComboIndex(True, True)
                SetComboBoxData(.ComboBoxItems, "allow", "allow", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "block", "block", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "deny all", "denyall", IncrementComboIndex(False, False))
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentItemSyntaxPosition
            End With
            ReDim Preserve .Item(CurrentItemIndex)
            .Item(CurrentItemIndex) = ItemData

            ItemData = InitializeMyCommandItem
            With ItemData
                CurrentItemIndex += 1
                CurrentItemSyntaxPosition += 1
                .Index = CurrentItemIndex
                .DisplayName = "SSID/Wireless Network Name"
                .Switch = "ssid="
                ' The policy text names the allow and block values of the permission combo above.
                ' The denyall value does not appear in it.
                .DependencyPolicies = "permission=allow^13~24,permission=block^13~24"
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentItemSyntaxPosition
            End With
            ReDim Preserve .Item(CurrentItemIndex)
            .Item(CurrentItemIndex) = ItemData

            ItemData = InitializeMyCommandItem
            With ItemData
                CurrentItemIndex += 1
                CurrentItemSyntaxPosition += 1
                .Index = CurrentItemIndex
                .DisplayName = "network type"
                .Switch = "networktype="
                .InputControlType = InputControlTypeEnum.ComboBox
                .IsRequired = True
                IncrementComboIndex(True, True)
                SetComboBoxData(.ComboBoxItems, "infrastructure", "infrastructure", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "adhoc", "adhoc", IncrementComboIndex(False, False))
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CurrentItemSyntaxPosition
            End With
            ReDim Preserve .Item(CurrentItemIndex)
            .Item(CurrentItemIndex) = ItemData

            Dim ItemHELPdata As New MyCommandItem
            With ItemHELPdata
                CurrentItemIndex += 1
                CurrentItemSyntaxPosition += 1
                .Index = CurrentItemIndex
                .DisplayName = "Help"
                .Switch = "?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = CurrentItemSyntaxPosition
            End With
            ReDim Preserve .Item(CurrentItemIndex)
            .Item(CurrentItemIndex) = ItemHELPdata

            .Count = CurrentItemIndex + 1
        End With

        Return FilterCommandData
    End Function
End Module
