''' <summary>
''' Builds the leaf options that set whether responses to multicast or broadcast traffic may pass
''' the firewall. There are three entries: a required mode combo, a profile combo without IsRequired
''' set, and a trailing help entry. Each entry is prepared in NewItm, stamped with the next IDX and
''' SOB, and appended to .Item with ReDim Preserve, so the array order is the syntax order. Each
''' option list is sized with ReDim and Count before IncrementComboIndex supplies its slots. The
''' collection's own Count is set from IDX after the last append.
''' </summary>
Module Netsh_Firewall_Set_McastBcastRsp

    ''' <summary>
    ''' The With block fills the function's return variable directly, so no explicit Return is
    ''' needed.
    ''' </summary>
    Public Function InitializeNetshFirewallSetMcastBcastRspData() As MyCommandItemCollection

        Dim SOB As Integer

        Dim IDX As Integer

        With InitializeNetshFirewallSetMcastBcastRspData

            .ExtractDataOfSelectedItemOnly = False


            .IsEndOfBranch = True

            ' The value -1 matches no entry, since the first Index given below is 0.
            .CurrentlySelectedItemIndex = -1


            'The syntax position of this entry - used for help/hint on back color of item
            SOB = 4


            'the index of a command that has just been added is supposed to be incremented every time a command is add (e.g Index + 1)
            IDX = -1


            '//////////////////////////////////////////////////////////////////////////////////////////////////
            '//////////////////////////////////////////////////////////////////////////////////////////////////
            '//////////////////////////////////////////////////////////////////////////////////////////////////
            Dim NewItm As MyCommandItem
            '//////////////////////////////////////////////////////////////////////////////////////////////////
            '//////////////////////////////////////////////////////////////////////////////////////////////////
            '//////////////////////////////////////////////////////////////////////////////////////////////////

            NewItm = InitializeMyCommandItem()
            IDX = IDX + 1
            ' SOB rises from 4 before use, so mode gets position 5, profile 6 and help 7. IDX
            ' gives them indices 0, 1 and 2.
            SOB = SOB + 1
            NewItm.Index = IDX
            NewItm.DisplayName = "Mode (Block Or Allow)"
            NewItm.Switch = "mode="
            NewItm.InputControlType = InputControlTypeEnum.ComboBox
            NewItm.IsRequired = True
            ' An upper bound of 1 yields two slots, matching Count 2 and the enable/disable
            ' options.
            ReDim NewItm.ComboBoxItems.Item(1)
            NewItm.ComboBoxItems.Count = 2

            ' The call with True as first argument precedes each list, and the option assignments
            ' after it take their slots from calls with False.
            IncrementComboIndex(True, True)


            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Allow responses to multicast/broadcast traffic through the firewall."
            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enable"

            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Do not allow responses to multicast/broadcast traffic through the firewall."
            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disable"

            NewItm.ConcatenateTextValueToPrevText = True
            NewItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            NewItm.SyntaxPosition = SOB

            ReDim Preserve .Item(IDX)
            .Item(IDX) = NewItm

            ' A fresh item keeps the mode entry's IsRequired flag and its two-option list out of
            ' the profile entry.
            NewItm = InitializeMyCommandItem()
            IDX = IDX + 1
            SOB = SOB + 1
            NewItm.Index = IDX
            NewItm.DisplayName = "Configuration Profile"
            NewItm.Switch = "profile="
            NewItm.InputControlType = InputControlTypeEnum.ComboBox
            ' An upper bound of 3 yields four slots for all, current, domain and standard. Count 4
            ' has to agree with it.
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

            ' ReDim Preserve grows the array to IDX + 1 slots while keeping the mode entry already
            ' stored at index 0.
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
            ' Help is appended last, with index 2 and syntax position 7, so Count ends at 3.
            IDX = IDX + 1
            SOB = SOB + 1
            ' It is created with New instead of InitializeMyCommandItem and is marked with
            ' IsHelpItem and the help background rather than an input control.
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
