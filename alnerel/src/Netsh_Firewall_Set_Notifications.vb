''' <summary>
''' Builds the leaf options that set whether the firewall shows pop-up notifications. There are
''' three entries: a required notification-mode combo, a configuration-profile combo and a help
''' entry. Every entry starts in NewItm, takes the next IDX and SOB, and is appended to .Item with
''' ReDim Preserve, so IDX always equals the last filled index. Both combo lists are sized up front
''' and then filled through IncrementComboIndex. Count is set from IDX once the help entry is
''' stored.
''' </summary>
Module Netsh_Firewall_Set_Notifications

    ''' <summary>
    ''' The function's return variable is filled through With, so the caller receives the collection
    ''' built here.
    ''' </summary>
    Public Function InitializeNetshFirewallSetNotificationsData() As MyCommandItemCollection

        Dim SOB As Integer

        Dim IDX As Integer

        With InitializeNetshFirewallSetNotificationsData

            .ExtractDataOfSelectedItemOnly = False


            .IsEndOfBranch = True

            ' The value -1 points at no entry, because indices start at 0.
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
            ' Starting from 4, SOB gives positions 5 and 6 to the two combos and 7 to help.
            ' Starting from -1, IDX gives indices 0, 1 and 2.
            SOB = SOB + 1
            NewItm.Index = IDX
            NewItm.DisplayName = "Notification Mode"
            NewItm.Switch = "mode="
            NewItm.InputControlType = InputControlTypeEnum.ComboBox
            NewItm.IsRequired = True
            ' Two slots (upper bound 1), matching Count 2 and the enable/disable options below.
            ReDim NewItm.ComboBoxItems.Item(1)
            NewItm.ComboBoxItems.Count = 2

            ' This comes once before the list. Each DisplayName and Switch line after it takes its
            ' slot from IncrementComboIndex(False, True).
            IncrementComboIndex(True, True)


            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Allow pop-up notifications from firewall"
            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enable"

            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Do not allow pop-up notifications from firewall."
            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disable"

            NewItm.ConcatenateTextValueToPrevText = True
            NewItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            NewItm.SyntaxPosition = SOB

            ReDim Preserve .Item(IDX)
            .Item(IDX) = NewItm


            ' The item is re-created so the mode entry's IsRequired flag and options do not carry
            ' into the profile entry.
            NewItm = InitializeMyCommandItem()
            IDX = IDX + 1
            SOB = SOB + 1
            NewItm.Index = IDX
            NewItm.DisplayName = "Configuration Profile"
            NewItm.Switch = "profile="
            NewItm.InputControlType = InputControlTypeEnum.ComboBox
            ' Four slots (upper bound 3) for all, current, domain and standard. Count 4 must
            ' change with them.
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

            ' Growing with Preserve keeps the mode entry at index 0 while index 1 is added.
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
            ' Help is stored last, at index 2 with syntax position 7, which makes Count 3.
            IDX = IDX + 1
            SOB = SOB + 1
            ' It is created with New rather than InitializeMyCommandItem and carries IsHelpItem,
            ' the help background and ExecuteOnDBLClick instead of an input control.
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
