''' <summary>
''' Builds the field list for the "option def" choice of the add command: target server, code, name,
''' data type, an array flag, vendor class, comment and default value, then a Help item. Each field
''' goes through the same steps: fetch a fresh item from InitializeMyCommandItem, set its index,
''' label, input control, required flag and syntax position, then append it by widening the Item
''' array. Two counters run side by side, mItemIndex numbering the array slots and xItemIndex
''' numbering the syntax positions. The collection is marked as the end of its branch, and its Count
''' is fixed from the last index.
''' </summary>
Module DHCP_Server_V6_Add_Optiondef

    Public Function InitializeNetshDHCPServerV6AddOptiondefData() As MyCommandItemCollection
        Dim MyNetshDHCPServerV6AddOptiondef As New MyCommandItemCollection
        With MyNetshDHCPServerV6AddOptiondef
            ' False here, whereas the parent Add collection sets True.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True '1- One liner command
            .CurrentlySelectedItemIndex = -1
            Dim newItem As New MyCommandItem

            Dim mItemIndex As Integer = -1
            ' Starts at 6 because each field bumps it before use. The first bump gives 7, which
            ' the target server ignores, so code lands on 8.
            Dim xItemIndex As Integer = 6
            'item: target server  (Group 9)
            newItem = InitializeMyCommandItem()
            mItemIndex += 1 : xItemIndex += 1
            newItem.Index = mItemIndex
            newItem.DisplayName = "target server"
            newItem.SharedValuesGroupIndex = 9
            newItem.InputControlType = InputControlTypeEnum.TextBox
            newItem.AutoQuote = True
            newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Uses the fixed position 4 instead of xItemIndex (7 at this point), which puts the
            ' server ahead of every later field. Group 9 is the same group index set on the server
            ' field in the other collections here.
            newItem.SyntaxPosition = 4
            ' ReDim Preserve widens the array to mItemIndex + 1 slots and keeps earlier items. If
            ' this ran before the increment, the new item would overwrite the previous slot.
            ReDim Preserve .Item(mItemIndex) : .Item(mItemIndex) = newItem


            'item: code
            newItem = InitializeMyCommandItem()
            mItemIndex += 1 : xItemIndex += 1
            newItem.Index = mItemIndex
            newItem.DisplayName = "code"
            newItem.InputControlType = InputControlTypeEnum.TextBox
            ' Code, name, data type and Is array are the required fields; target server, vendor,
            ' comment and default value carry no IsRequired flag.
            newItem.IsRequired = True
            newItem.AutoQuote = True
            newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newItem.SyntaxPosition = xItemIndex
            ReDim Preserve .Item(mItemIndex) : .Item(mItemIndex) = newItem

            'item: name
            newItem = InitializeMyCommandItem()
            mItemIndex += 1 : xItemIndex += 1

            newItem.Index = mItemIndex
            newItem.DisplayName = "name"
            newItem.InputControlType = InputControlTypeEnum.TextBox
            newItem.IsRequired = True
            newItem.AutoQuote = True
            newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newItem.SyntaxPosition = xItemIndex
            ReDim Preserve .Item(mItemIndex) : .Item(mItemIndex) = newItem

            'item: data type
            newItem = InitializeMyCommandItem()
            mItemIndex += 1 : xItemIndex += 1
            newItem.Index = mItemIndex
            newItem.DisplayName = "data type"
            newItem.InputControlType = InputControlTypeEnum.ComboBox
            newItem.IsRequired = True
            newItem.AutoQuote = True
            ' Called with two True arguments before the first entry. Each SetComboBoxData call
            ' below then takes the next IncrementComboIndex() value, so the six data types get
            ' indexes in the order listed.
            IncrementComboIndex(True, True)

            SetComboBoxData(newItem.ComboBoxItems, "BYTE", "byte", IncrementComboIndex())
            SetComboBoxData(newItem.ComboBoxItems, "WORD", "word", IncrementComboIndex())
            SetComboBoxData(newItem.ComboBoxItems, "DWORD", "dword", IncrementComboIndex())
            SetComboBoxData(newItem.ComboBoxItems, "STRING", "string", IncrementComboIndex())
            SetComboBoxData(newItem.ComboBoxItems, "IP ADDRESS", "ipaddress", IncrementComboIndex())
            SetComboBoxData(newItem.ComboBoxItems, "IP V6 ADDRESS", "ipv6address", IncrementComboIndex())

            newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newItem.SyntaxPosition = xItemIndex
            ReDim Preserve .Item(mItemIndex) : .Item(mItemIndex) = newItem

            'item: array
            newItem = InitializeMyCommandItem()
            mItemIndex += 1 : xItemIndex += 1
            newItem.Index = mItemIndex
            newItem.DisplayName = "Is array"
            newItem.InputControlType = InputControlTypeEnum.ComboBox
            newItem.IsRequired = True
            newItem.AutoQuote = True
            ' Repeats the call made before the data type list, ahead of this list's two entries
            ' with values "0" and "1".
            IncrementComboIndex(True, True)
            SetComboBoxData(newItem.ComboBoxItems, "The data type is Unary or non-arrayed (Default)", "0", IncrementComboIndex())
            SetComboBoxData(newItem.ComboBoxItems, "The data type is arrayed", "1", IncrementComboIndex())

            newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newItem.SyntaxPosition = xItemIndex
            ReDim Preserve .Item(mItemIndex) : .Item(mItemIndex) = newItem

            'item: vendor
            newItem = InitializeMyCommandItem()
            mItemIndex += 1 : xItemIndex += 1
            newItem.Index = mItemIndex
            newItem.DisplayName = "Vendor class"
            newItem.Switch = "vendor="
            newItem.InputControlType = InputControlTypeEnum.TextBox
            newItem.AutoQuote = True
            ' Vendor and comment are the only fields here with a switch ending in "=" and
            ' ConcatenateTextValueToPrevText set.
            newItem.ConcatenateTextValueToPrevText = True
            newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newItem.SyntaxPosition = xItemIndex
            ReDim Preserve .Item(mItemIndex) : .Item(mItemIndex) = newItem

            'item: comment
            newItem = InitializeMyCommandItem()
            mItemIndex += 1 : xItemIndex += 1
            newItem.Index = mItemIndex
            newItem.DisplayName = "Comment"
            newItem.Switch = "comment="
            newItem.InputControlType = InputControlTypeEnum.TextBox
            newItem.AutoQuote = True
            newItem.ConcatenateTextValueToPrevText = True
            newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newItem.SyntaxPosition = xItemIndex
            ReDim Preserve .Item(mItemIndex) : .Item(mItemIndex) = newItem

            'item: DefaultValue
            newItem = InitializeMyCommandItem()
            mItemIndex += 1 : xItemIndex += 1

            newItem.Index = mItemIndex
            newItem.DisplayName = "default value"
            newItem.InputControlType = InputControlTypeEnum.TextBox
            newItem.AutoQuote = True
            newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newItem.SyntaxPosition = xItemIndex
            ReDim Preserve .Item(mItemIndex) : .Item(mItemIndex) = newItem

            ' Help is built with New rather than InitializeMyCommandItem, so it starts from the
            ' type's bare defaults, not from what that helper sets. The instance made by this Dim
            ' is replaced on the next line.
            Dim hlp As New MyCommandItem
            'item Help
            hlp = New MyCommandItem
            mItemIndex += 1 : xItemIndex += 1
            hlp.Index = mItemIndex
            hlp.DisplayName = "Help"
            hlp.Switch = "?"
            hlp.ExecuteOnDBLClick = True
            hlp.PermanentBgColor = globalHelpItemBackgroundColoR_
            hlp.IsHelpItem = True
            ' Comes to 15, after the eight fields: code 8, name 9, data type 10, Is array 11,
            ' vendor 12, comment 13, default value 14.
            hlp.SyntaxPosition = xItemIndex
            ReDim Preserve .Item(mItemIndex) : .Item(mItemIndex) = hlp

            ' mItemIndex ends at 8, so Count is 9: eight fields plus Help.
            .Count = mItemIndex + 1
        End With
        Return MyNetshDHCPServerV6AddOptiondef

    End Function

End Module
