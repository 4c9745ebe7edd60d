''' <summary>
''' Builds the field list for the DHCPv4 add option definition command. It holds an optional target
''' server, required code and name, a required data type choice and a required array flag. These are
''' followed by optional vendor class and comment entries, an optional default value and Help. Every
''' field but Help starts from InitializeMyCommandItem's result and is appended at the next index k
''' after the array grows by one, so block order is Index order. With target server pinned at 4, the
''' other fields take positions 8 to 15, and Count ends at 9.
''' </summary>
Module Netsh_DHCP_V4_Add_Optiondef

    Function InitializeNetshDHCPV4AddOptiondefData() As MyCommandItemCollection
        InitializeNetshDHCPV4AddOptiondefData = New MyCommandItemCollection

        With InitializeNetshDHCPV4AddOptiondefData

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True

            .CurrentlySelectedItemIndex = -1

            Dim tItem As New MyCommandItem

            ' k rises before each field, so the indexes run from 0 for target server to 8 for
            ' Help.
            Dim k As Integer = -1

            Dim SynPos As Integer = 6

            tItem = InitializeMyCommandItem()
            k = k + 1: SynPos = SynPos + 1

            tItem.Index = k
            tItem.DisplayName = "target server"
            ' Group 9 is the group that the target-server field of the other DHCPv4 add builders
            ' also uses.
            tItem.SharedValuesGroupIndex = 9
            tItem.InputControlType = InputControlTypeEnum.TextBox
            tItem.AutoQuote = True
            tItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Fixed at 4, so adding or removing fields below never shifts the server's place; only
            ' the positions taken from SynPos move.
            tItem.SyntaxPosition = 4

            ReDim Preserve .Item(k)
            .Item(k) = tItem

            tItem = InitializeMyCommandItem()
            k = k + 1: SynPos = SynPos + 1

            tItem.Index = k
            tItem.DisplayName = "code"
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
            tItem.DisplayName = "data type"
            ' The control pairs a text box with the combo list, and the field is required.
            tItem.InputControlType = InputControlTypeEnum.TextAndComboBox
            tItem.IsRequired = True
            tItem.AutoQuote = True

            ' Called with a leading True before this field's five SetComboBoxData calls, each of
            ' which takes its slot from IncrementComboIndex(False, False). The same pattern
            ' repeats for Is array below.
            IncrementComboIndex(True, True)
            ' Each entry pairs an upper-case text with its lower-case form, five types in all.
            SetComboBoxData(tItem.ComboBoxItems, _
                                "BYTE", _
                                "byte", _
                                IncrementComboIndex(False, False))
            SetComboBoxData(tItem.ComboBoxItems, _
                                "WORD", _
                                "word", _
                                IncrementComboIndex(False, False))
            SetComboBoxData(tItem.ComboBoxItems, _
                                "DWORD", _
                                "dword", _
                                IncrementComboIndex(False, False))
            SetComboBoxData(tItem.ComboBoxItems, _
                                "STRING", _
                                "string", _
                                IncrementComboIndex(False, False))
            SetComboBoxData(tItem.ComboBoxItems, _
                                "IPADDRESS", _
                                "ipaddress", _
                                IncrementComboIndex(False, False))
            tItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tItem.SyntaxPosition = SynPos

            ReDim Preserve .Item(k)
            .Item(k) = tItem

            tItem = InitializeMyCommandItem()
            k = k + 1: SynPos = SynPos + 1

            tItem.Index = k
            tItem.DisplayName = "Is array"
            tItem.InputControlType = InputControlTypeEnum.TextAndComboBox
            tItem.IsRequired = True
            tItem.AutoQuote = True

            ' Repeated before the Is array entries, which carry the values 0 and 1.
            IncrementComboIndex(True, True)
            SetComboBoxData(tItem.ComboBoxItems, _
                                "The data type is Unary or non-arrayed (Default)", _
                                "0", _
                                IncrementComboIndex(False, False))
            SetComboBoxData(tItem.ComboBoxItems, _
                                "The data type is arrayed", _
                                "1", _
                                IncrementComboIndex(False, False))
            tItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tItem.SyntaxPosition = SynPos

            ReDim Preserve .Item(k)
            .Item(k) = tItem

            tItem = InitializeMyCommandItem()
            k = k + 1: SynPos = SynPos + 1

            tItem.Index = k
            tItem.DisplayName = "Vendor class"
            ' Unlike the earlier positional fields, this one is optional, carries switch text
            ' ending in =, and sets ConcatenateTextValueToPrevText. Comment below is built the
            ' same way with comment=.
            tItem.Switch = "vendor="
            tItem.InputControlType = InputControlTypeEnum.TextBox
            tItem.AutoQuote = True
            tItem.ConcatenateTextValueToPrevText = True
            tItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tItem.SyntaxPosition = SynPos

            ReDim Preserve .Item(k)
            .Item(k) = tItem

            tItem = InitializeMyCommandItem()
            k = k + 1: SynPos = SynPos + 1

            tItem.Index = k
            tItem.DisplayName = "Comment"
            tItem.Switch = "comment="
            tItem.InputControlType = InputControlTypeEnum.TextBox
            tItem.AutoQuote = True
            tItem.ConcatenateTextValueToPrevText = True
            tItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tItem.SyntaxPosition = SynPos

            ReDim Preserve .Item(k)
            .Item(k) = tItem

            tItem = InitializeMyCommandItem()
            k = k + 1: SynPos = SynPos + 1

            tItem.Index = k
            ' A plain optional text field with no switch, at position 14 after the two switch
            ' fields.
            tItem.DisplayName = "default value"
            tItem.InputControlType = InputControlTypeEnum.TextBox
            tItem.AutoQuote = True
            tItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tItem.SyntaxPosition = SynPos

            ReDim Preserve .Item(k)
            .Item(k) = tItem

            Dim tItem2 As New MyCommandItem
            ' Help takes the last index, 8, and position 15, so Count = k + 1 gives 9.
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
