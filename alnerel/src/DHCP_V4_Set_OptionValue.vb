''' <summary>
''' Builds the input items for the DHCP v4 "set optionvalue" command screen. After target server
''' come required code and data type fields, optional user= and vendor= class names, an optional
''' force flag combo, the required option value, and finally Help. Items go into the Item array in
''' that order, with Index running 0 to 7 and SyntaxPosition 4, then 9 to 15. Count is set only
''' after the last item is stored.
''' </summary>
Module DHCP_V4_Set_OptionValue
    Public Function InitializeNetshDHCPV4SetOptionValueData() As MyCommandItemCollection

        InitializeNetshDHCPV4SetOptionValueData = New MyCommandItemCollection
        With InitializeNetshDHCPV4SetOptionValueData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 lies outside the 0-based item indexes, so no item is marked as selected when the
            ' list is built.
            .CurrentlySelectedItemIndex = -1
        End With

        Dim cmdItem As MyCommandItem = New MyCommandItem
        Dim arrIndex As Integer = -1
        Dim sytacticalIndex As Integer = 7 'note: we substracted 2 form our original number coz this is the 2nd command after the command 'set optionvalue' not the non filtered first command


        ' Reassigning cmdItem from InitializeMyCommandItem() gives each item a fresh value, so
        ' settings such as Switch or IsRequired from an earlier item are not carried over.
        cmdItem = InitializeMyCommandItem()

        arrIndex += 1
        sytacticalIndex += 1
        With cmdItem
            .Index = arrIndex
            .DisplayName = "target server"
            .SharedValuesGroupIndex = 9
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' The counter is 8 here but target server uses the fixed position 4, so the first
            ' counter value actually used is 9.
            .SyntaxPosition = 4
        End With
        ' ReDim Preserve grows Item to arrIndex + 1 slots and keeps the earlier items, and the new
        ' item fills the last slot. This only works because arrIndex rises by exactly one for each
        ' item.
        ReDim Preserve InitializeNetshDHCPV4SetOptionValueData.Item(arrIndex) : InitializeNetshDHCPV4SetOptionValueData.Item(arrIndex) = cmdItem


        cmdItem = InitializeMyCommandItem()

        arrIndex += 1
        sytacticalIndex += 1
        With cmdItem
            .Index = arrIndex
            .DisplayName = "code"
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' code sits at syntax position 9 and is required.
            .SyntaxPosition = sytacticalIndex
        End With
        ReDim Preserve InitializeNetshDHCPV4SetOptionValueData.Item(arrIndex) : InitializeNetshDHCPV4SetOptionValueData.Item(arrIndex) = cmdItem


        cmdItem = InitializeMyCommandItem()

        arrIndex += 1
        sytacticalIndex += 1
        With cmdItem
            .Index = arrIndex
            .DisplayName = "data type"
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            .IsRequired = True
            .AutoQuote = True

            ' Like the other combos, a single IncrementComboIndex(True, True) call comes before
            ' the entries. Each of the five entries, Byte through IP Address, then takes
            ' IncrementComboIndex(False, False) as its last argument.
            IncrementComboIndex(True, True)
            SetComboBoxData(.ComboBoxItems, "Byte", "byte", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "Word", "word", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "DWord", "dword", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "String", "string", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "IP Address", "ipaddress", IncrementComboIndex(False, False))

            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' data type is at syntax position 10.
            .SyntaxPosition = sytacticalIndex
        End With
        ReDim Preserve InitializeNetshDHCPV4SetOptionValueData.Item(arrIndex) : InitializeNetshDHCPV4SetOptionValueData.Item(arrIndex) = cmdItem

        cmdItem = InitializeMyCommandItem()

        arrIndex += 1
        sytacticalIndex += 1
        With cmdItem
            .Index = arrIndex
            .DisplayName = "user class name"
            .Switch = "user="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' user class name is at 11. It has the user= switch and the
            ' ConcatenateTextValueToPrevText flag, and unlike code and data type it is not marked
            ' required.
            .SyntaxPosition = sytacticalIndex
        End With
        ReDim Preserve InitializeNetshDHCPV4SetOptionValueData.Item(arrIndex) : InitializeNetshDHCPV4SetOptionValueData.Item(arrIndex) = cmdItem


        cmdItem = InitializeMyCommandItem()

        arrIndex += 1
        sytacticalIndex += 1
        With cmdItem
            .Index = arrIndex
            .DisplayName = "vendor class name"
            .Switch = "vendor="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' vendor class name is at 12 and has the same switch and flag setup as user class
            ' name.
            .SyntaxPosition = sytacticalIndex
        End With
        ReDim Preserve InitializeNetshDHCPV4SetOptionValueData.Item(arrIndex) : InitializeNetshDHCPV4SetOptionValueData.Item(arrIndex) = cmdItem


        cmdItem = InitializeMyCommandItem()

        arrIndex += 1
        sytacticalIndex += 1
        With cmdItem
            .Index = arrIndex
            .DisplayName = "force flag"
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            ' force flag is the only combo in this command without IsRequired.
            .AutoQuote = True

            IncrementComboIndex(True, True)
            SetComboBoxData(.ComboBoxItems, "DHCP full force", "dhcpfullforce", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "DHCP no force", "dhcpnoforce", IncrementComboIndex(False, False))

            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' force flag is at syntax position 13.
            .SyntaxPosition = sytacticalIndex
        End With
        ReDim Preserve InitializeNetshDHCPV4SetOptionValueData.Item(arrIndex) : InitializeNetshDHCPV4SetOptionValueData.Item(arrIndex) = cmdItem


        cmdItem = InitializeMyCommandItem()

        arrIndex += 1
        sytacticalIndex += 1
        With cmdItem
            .Index = arrIndex
            .DisplayName = "option value"
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' option value is at 14, the last required field before Help.
            .SyntaxPosition = sytacticalIndex
        End With
        ReDim Preserve InitializeNetshDHCPV4SetOptionValueData.Item(arrIndex) : InitializeNetshDHCPV4SetOptionValueData.Item(arrIndex) = cmdItem


        Dim itemHelp As MyCommandItem = New MyCommandItem


        arrIndex += 1
        sytacticalIndex += 1
        With itemHelp
            .Index = arrIndex
            .DisplayName = "Help"
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            ' Help takes the final counter value, 15, so it always comes after every other item.
            .SyntaxPosition = sytacticalIndex
        End With
        ReDim Preserve InitializeNetshDHCPV4SetOptionValueData.Item(arrIndex) : InitializeNetshDHCPV4SetOptionValueData.Item(arrIndex) = itemHelp

        ' arrIndex is 7 after eight items, giving a Count of 8.
        InitializeNetshDHCPV4SetOptionValueData.Count = arrIndex + 1
    End Function
End Module
