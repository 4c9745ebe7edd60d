''' <summary>
''' Builds the field list for the DHCPv4 add filter command: an optional target server, a required
''' allow/deny choice, a required MAC address or pattern, an optional comment and a Help item.
''' Fields are created one at a time and each is appended at index k after the array grows by one,
''' so Count ends at 5. The collection is flagged as the end of its branch.
''' </summary>
Module Netsh_DHCP_V4_Add_Filter

    Function InitializeNetshDHCPV4AddFilterData() As MyCommandItemCollection
        InitializeNetshDHCPV4AddFilterData = New MyCommandItemCollection

        With InitializeNetshDHCPV4AddFilterData

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True

            .CurrentlySelectedItemIndex = -1

            Dim tItem As New MyCommandItem

            Dim k As Integer = -1

            ' Raised before each field. Target server's step to 7 goes unused because that field
            ' is pinned at 4, so Allow/deny, MAC address, Comment and Help take 8, 9, 10 and 11.
            Dim SynPos As Integer = 6

            tItem = InitializeMyCommandItem()
            k = k + 1: SynPos = SynPos + 1

            tItem.Index = k
            tItem.DisplayName = "target server"
            ' Shares group 9 with the target-server fields of the other DHCPv4 add builders.
            tItem.SharedValuesGroupIndex = 9
            tItem.InputControlType = InputControlTypeEnum.TextBox
            tItem.AutoQuote = True
            tItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Pinned at position 4 regardless of SynPos, as in the other DHCPv4 add builders.
            tItem.SyntaxPosition = 4

            ReDim Preserve .Item(k)
            .Item(k) = tItem

            tItem = InitializeMyCommandItem()
            k = k + 1: SynPos = SynPos + 1

            tItem.Index = k
            tItem.DisplayName = "Allow/deny"
            tItem.InputControlType = InputControlTypeEnum.TextAndComboBox
            tItem.IsRequired = True
            tItem.AutoQuote = True

            ' Comes before the two index requests used for this field's allow and deny entries.
            IncrementComboIndex(True, True)
            SetComboBoxData(tItem.ComboBoxItems, _
                                "Allow", _
                                "allow", _
                                IncrementComboIndex(False, False))
            SetComboBoxData(tItem.ComboBoxItems, _
                                "Deny", _
                                "deny", _
                                IncrementComboIndex(False, False))
            tItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tItem.SyntaxPosition = SynPos

            ReDim Preserve .Item(k)
            .Item(k) = tItem

            tItem = InitializeMyCommandItem()
            k = k + 1: SynPos = SynPos + 1

            tItem.Index = k
            tItem.DisplayName = "MAC address/MAC address pattern"
            tItem.InputControlType = InputControlTypeEnum.TextBox
            tItem.IsRequired = True
            tItem.AutoQuote = True
            tItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tItem.SyntaxPosition = SynPos

            ReDim Preserve .Item(k)
            .Item(k) = tItem

            tItem = InitializeMyCommandItem()
            k = k + 1: SynPos = SynPos + 1

            tItem.Index = k
            ' Comment is the only text field here that is not marked required, so it may be left
            ' empty.
            tItem.DisplayName = "Comment"
            tItem.InputControlType = InputControlTypeEnum.TextBox
            tItem.AutoQuote = True
            tItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tItem.SyntaxPosition = SynPos

            ReDim Preserve .Item(k)
            .Item(k) = tItem


            Dim tItem2 As New MyCommandItem
            ' Help comes last at position 11. It is built with New rather than
            ' InitializeMyCommandItem and runs on double-click.
            tItem2 = New MyCommandItem
            k = k + 1: SynPos = SynPos + 1
            tItem2.Index = k
            tItem2.DisplayName = "Help"
            tItem2.Switch = "?"
            tItem2.ExecuteOnDBLClick = True
            tItem2.PermanentBgColor = globalHelpItemBackgroundColoR_
            tItem2.IsHelpItem = True
            tItem2.SyntaxPosition = SynPos

            ReDim Preserve .Item(k)
            .Item(k) = tItem2

            .Count = k + 1
        End With
    End Function
End Module
