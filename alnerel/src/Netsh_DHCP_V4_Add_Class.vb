''' <summary>
''' Builds the field list for the DHCPv4 add class command: an optional target server, required
''' name, comment and data text fields, a user/vendor choice, a binary checkbox and a Help item.
''' Each field starts from InitializeMyCommandItem's result and is filled in. It is then appended at
''' the next index k after the array grows by one, so block order is Index order. The collection is
''' flagged as the end of its branch, and Count ends at 7.
''' </summary>
Module Netsh_DHCP_V4_Add_Class

    Function InitializeNetshDHCPV4AddClassData() As MyCommandItemCollection
        InitializeNetshDHCPV4AddClassData = New MyCommandItemCollection

        With InitializeNetshDHCPV4AddClassData

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True

            .CurrentlySelectedItemIndex = -1

            Dim tItem As New MyCommandItem

            Dim k As Integer = -1

            ' Set one below the first positional field because each field raises it before use.
            ' The first raise, to 8, goes to target server, which overrides it, so name through
            ' Help take positions 9 to 14.
            Dim SynPos As Integer = 7

            tItem = InitializeMyCommandItem()
            k = k + 1: SynPos = SynPos + 1

            tItem.Index = k
            tItem.DisplayName = "target server"
            ' Group 9 is the same group that the target-server field uses in each of the other
            ' DHCPv4 add builders here.
            tItem.SharedValuesGroupIndex = 9
            tItem.InputControlType = InputControlTypeEnum.TextBox
            tItem.AutoQuote = True
            tItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Fixed at 4 rather than taken from SynPos, so the server's place does not move when
            ' fields below are added or removed.
            tItem.SyntaxPosition = 4

            ReDim Preserve .Item(k)
            .Item(k) = tItem

            tItem = InitializeMyCommandItem()
            k = k + 1: SynPos = SynPos + 1

            tItem.Index = k
            tItem.DisplayName = "name"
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
            tItem.DisplayName = "Comment"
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
            tItem.DisplayName = "data"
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
            tItem.DisplayName = "Is vendor"
            tItem.InputControlType = InputControlTypeEnum.TextAndComboBox
            tItem.AutoQuote = True

            ' The call with a leading True comes before this field's two SetComboBoxData calls,
            ' and each of those takes its slot from IncrementComboIndex(False, False).
            IncrementComboIndex(True, True)
            ' The two entries carry the values 0 and 1, and this field is not marked required.
            SetComboBoxData(tItem.ComboBoxItems, _
                                "Create the class as a user class (default)", _
                                "0", _
                                IncrementComboIndex(False, False))
            SetComboBoxData(tItem.ComboBoxItems, _
                                "Create the class as a vendor class", _
                                "1", _
                                IncrementComboIndex(False, False))
            tItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tItem.SyntaxPosition = SynPos

            ReDim Preserve .Item(k)
            .Item(k) = tItem

            tItem = InitializeMyCommandItem()
            k = k + 1: SynPos = SynPos + 1

            tItem.Index = k
            ' Unlike the other fields, this one is a checkbox that holds the fixed switch b
            ' instead of typed text, and it is not required.
            tItem.DisplayName = "is binary"
            tItem.Switch = "b"
            tItem.InputControlType = InputControlTypeEnum.CheckBox
            tItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tItem.SyntaxPosition = SynPos

            ReDim Preserve .Item(k)
            .Item(k) = tItem


            Dim tItem2 As New MyCommandItem
            ' Help is built with New rather than InitializeMyCommandItem and is marked as a help
            ' item. It runs on double-click and takes the last position, 14.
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
