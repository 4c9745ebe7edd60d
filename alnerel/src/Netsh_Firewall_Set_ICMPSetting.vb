''' <summary>
''' Builds the options for setting how the firewall treats ICMP traffic. It returns a leaf
''' MyCommandItemCollection with four entries in fixed order: ICMP type, mode, configuration profile
''' and a help entry. Each entry is built in NewItm or NewItmHELP. It takes the next IDX as its
''' Index and the next SOB as its SyntaxPosition, and is then appended by growing .Item with ReDim
''' Preserve. The three value entries are combo boxes whose option slots are filled through
''' IncrementComboIndex. IDX and SOB must advance together once per entry, and Count is set from IDX
''' after the last append.
''' </summary>
Module Netsh_Firewall_Set_ICMPSetting

    ''' <summary>
    ''' The With block works on the function's own return variable, so every "." member below writes
    ''' into the value the caller receives, and no explicit Return is needed.
    ''' </summary>
    Public Function InitializeNetshFirewallSetICMPSettingData() As MyCommandItemCollection
        Dim SOB As Integer
        Dim IDX As Integer

        With InitializeNetshFirewallSetICMPSettingData


            ' This is False here, while the menu in Netsh_Firewall_Delete sets it True and links
            ' SubCommandsCollection values; no entry in this collection links a sub-collection.
            .ExtractDataOfSelectedItemOnly = False


            .IsEndOfBranch = True


            ' The value -1 matches no entry's Index, because the first entry added below gets 0.
            .CurrentlySelectedItemIndex = -1


            'The syntax position of this entry - used for help/hint on back color of item
            SOB = 4


            'the index of a command that has just been added is supposed to be incremented every time a command is added (e.g Index + 1)
            IDX = -1


            '//////////////////////////////////////////////////////////////////////////////////////////////////
            '//////////////////////////////////////////////////////////////////////////////////////////////////
            '//////////////////////////////////////////////////////////////////////////////////////////////////
            Dim NewItm As MyCommandItem = InitializeMyCommandItem()
            '//////////////////////////////////////////////////////////////////////////////////////////////////
            '//////////////////////////////////////////////////////////////////////////////////////////////////
            '//////////////////////////////////////////////////////////////////////////////////////////////////
            'Add new command wizard's item.
            IDX = IDX + 1
            ' SOB starts at 4 and rises once before each entry is stored, giving syntax positions
            ' 5, 6 and 7 to the value entries and 8 to help. IDX rises the same way from -1,
            ' giving indices 0 to 3.
            SOB = SOB + 1
            NewItm.Index = IDX
            NewItm.DisplayName = "ICMP Type"
            NewItm.Switch = "type="
            NewItm.InputControlType = InputControlTypeEnum.ComboBox
            NewItm.IsRequired = True
            ' An upper bound of 10 makes 11 slots (0 to 10), which matches Count 11 and the eleven
            ' option pairs below. Adding or removing an option means changing both numbers.
            ReDim NewItm.ComboBoxItems.Item(10)
            NewItm.ComboBoxItems.Count = 11

            ' This call with True as first argument comes once before each option list. Every
            ' DisplayName and Switch after it takes its slot from a call with False, so it must
            ' stay ahead of the first option.
            IncrementComboIndex(True, True)


            ' The options are stored in the order they are written here: "all" comes first, then
            ' the numeric ICMP types, whose Switch text is stored as a plain string.
            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "All types."
            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "all"

            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Allow outbound packet too big."
            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "2"

            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Allow outbound destination unreachable."
            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "3"

            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Allow outbound source quench."
            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "4"

            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Allow redirect."
            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "5"

            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Allow inbound echo request."
            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "8"

            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Allow inbound router request."
            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "9"

            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Allow outbound time exceeded."
            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "11"

            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Allow outbound parameter problem."
            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "12"

            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Allow inbound timestamp request."
            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "13"

            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Allow inbound mask request."
            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "17"


            ' Every value entry in this module ends with the same three settings: concatenation to
            ' the previous text, the group 1 background and the current SOB.
            NewItm.ConcatenateTextValueToPrevText = True
            NewItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            NewItm.SyntaxPosition = SOB
            ' ReDim Preserve grows .Item to IDX + 1 slots and keeps the entries already stored.
            ' IDX is the new last index, so the next assignment always lands in the new slot.
            ReDim Preserve .Item(IDX)
            .Item(IDX) = NewItm

            ' Starting from a fresh InitializeMyCommandItem result keeps the type entry's
            ' IsRequired flag and its eleven-option list out of this entry.
            NewItm = InitializeMyCommandItem()
            IDX = IDX + 1
            SOB = SOB + 1
            NewItm.Index = IDX
            NewItm.DisplayName = "ICMP Mode (Block Or Allow)"
            NewItm.Switch = "mode="
            ' Unlike the type entry, IsRequired is not set here, so this entry keeps whatever
            ' InitializeMyCommandItem gives it.
            NewItm.InputControlType = InputControlTypeEnum.ComboBox
            ' An upper bound of 1 gives two slots, matching Count 2 and the enable/disable pair
            ' below.
            ReDim NewItm.ComboBoxItems.Item(1)
            NewItm.ComboBoxItems.Count = 2

            IncrementComboIndex(True, True)


            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Allow through firewall (default)."
            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enable"

            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Do not allow through firewall."
            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disable"

            NewItm.ConcatenateTextValueToPrevText = True
            NewItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            NewItm.SyntaxPosition = SOB
            ReDim Preserve .Item(IDX)
            .Item(IDX) = NewItm


            NewItm = InitializeMyCommandItem()
            IDX = IDX + 1
            SOB = SOB + 1
            NewItm.Index = IDX
            NewItm.DisplayName = "Configuration Profile"
            NewItm.Switch = "profile="
            NewItm.InputControlType = InputControlTypeEnum.ComboBox
            ' An upper bound of 3 gives four slots, one each for all, current, domain and
            ' standard. Count 4 must match them.
            ReDim NewItm.ComboBoxItems.Item(3)
            NewItm.ComboBoxItems.Count = 4


            IncrementComboIndex(True, True)


            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Apply to domain & standard profile (not to public profile)."
            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "all"

            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Apply to the active profile."
            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "current"

            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Apply to the domain profile."
            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "domain"

            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Apply to the standard (i.e. private) profile."
            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "standard"


            NewItm.ConcatenateTextValueToPrevText = True
            NewItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            NewItm.SyntaxPosition = SOB

            ReDim Preserve .Item(IDX)
            .Item(IDX) = NewItm

            '//////////////////////////////////////////////////////////////////////////////////////////////////
            '//////////////////////////////////////////////////////////////////////////////////////////////////
            '//////////////////////////////////////////////////////////////////////////////////////////////////

            '//////////////////////////////////////////////////////////////////////////////////////////////////
            '//////////////////////////////////////////////////////////////////////////////////////////////////
            '//////////////////////////////////////////////////////////////////////////////////////////////////
            '//////////////////////////////////////////////////////////////////////////////////////////////////
            Dim NewItmHELP As New MyCommandItem
            ' Help is appended last, so it takes index 3 and syntax position 8, one past the
            ' profile entry. That leaves Count at 4.
            IDX = IDX + 1
            SOB = SOB + 1
            ' It is created with New rather than InitializeMyCommandItem. It has no input control
            ' or combo list; it is marked by IsHelpItem, its own help background and
            ' ExecuteOnDBLClick.
            NewItmHELP.Index = IDX
            NewItmHELP.DisplayName = "Help"
            NewItmHELP.Switch = "/?"
            NewItmHELP.ExecuteOnDBLClick = True
            NewItmHELP.PermanentBgColor = globalHelpItemBackgroundColoR_
            NewItmHELP.IsHelpItem = True
            NewItmHELP.SyntaxPosition = SOB
            ReDim Preserve .Item(IDX)
            .Item(IDX) = NewItmHELP
            '//////////////////////////////////////////////////////////////////////////////////////////////////
            '//////////////////////////////////////////////////////////////////////////////////////////////////
            '//////////////////////////////////////////////////////////////////////////////////////////////////

            '//When done
            .Count = IDX + 1

        End With

    End Function

End Module
