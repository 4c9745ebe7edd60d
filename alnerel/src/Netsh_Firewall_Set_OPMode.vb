''' <summary>
''' Builds the parameter list for opmode: three combo-box parameters (mode, exceptions, profile)
''' followed by a help entry, in command-line order. For each parameter, tmpItem is reset from
''' InitializeMyCommandItem, filled, then copied into the next slot of the collection's Item array.
''' index and syntaxPosition advance together, so positions run from 5 for mode to 8 for help. The
''' collection is marked as a branch end with ExtractDataOfSelectedItemOnly off, so all filled
''' parameters, not one chosen item, are meant to make up the command.
''' </summary>
Module Netsh_Firewall_Set_OPMode
    Public Function InitializeNetshFirewallSetOPModeData() As alnerel.MyCommandItemCollection
        Dim tmpItem As New alnerel.MyCommandItem
        With InitializeNetshFirewallSetOPModeData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim index As Integer = -1
            ' Starts at the parent level's position 4 and is incremented before each entry, so
            ' mode is at 5, exceptions at 6 and profile at 7.
            Dim syntaxPosition As Integer = 4

            ' Reassigning tmpItem from InitializeMyCommandItem before each parameter means it is
            ' not filled on top of the previous entry's fields such as IsRequired or
            ' ComboBoxItems.
            tmpItem = InitializeMyCommandItem()
            index += 1
            syntaxPosition += 1

            With tmpItem
                .Index = index
                .DisplayName = "Firewall Operational State"
                .Switch = "mode="
                .InputControlType = Declarations.InputControlTypeEnum.ComboBox
                ' Only mode is required; exceptions and profile may be left unset.
                .IsRequired = True
                ' Upper bound 1 gives two slots, matching Count = 2; the bound and Count must
                ' change together when a choice is added.
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Count = 2
                ' The call with True comes once before each list, and every line after it takes
                ' its slot from IncrementComboIndex instead of a literal, so the DisplayName and
                ' Switch lines are kept in pairs in the same order in every list.
                Declarations.IncrementComboIndex(True, True)
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Enable firewall."
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "enable"
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Disable firewall."
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "disable"
                ' The switch ends in '=' and each choice holds a bare value such as enable; this
                ' flag marks that value to be joined to the preceding text.
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPosition
            End With
            ReDim Preserve .Item(index)
            .Item(index) = tmpItem

            tmpItem = InitializeMyCommandItem()
            index += 1
            syntaxPosition += 1

            With tmpItem
                .Index = index
                .DisplayName = "Exceptions"
                .Switch = "exceptions="
                .InputControlType = Declarations.InputControlTypeEnum.ComboBox
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Count = 2
                Declarations.IncrementComboIndex(True, True)
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Allow exceptions through firewall (default)."
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "enable"
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Do not exceptions allow through firewall."
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "disable"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPosition
            End With
            ReDim Preserve .Item(index)
            .Item(index) = tmpItem

            'Profile (all, current, domain, standard)
            tmpItem = InitializeMyCommandItem()
            index += 1
            syntaxPosition += 1

            With tmpItem
                .Index = index
                .DisplayName = "Configuration Profile"
                .Switch = "profile="
                .InputControlType = Declarations.InputControlTypeEnum.ComboBox
                ' Upper bound 3 gives the four profile choices; Count = 4 must match.
                ReDim .ComboBoxItems.Item(3)
                .ComboBoxItems.Count = 4
                Declarations.IncrementComboIndex(True, True)
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Apply to domain & standard profile (not to public profile)."
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "all"
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Apply to the active profile."
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "current"
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Apply to the domain profile."
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "domain"
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Apply to the standard (i.e. private) profile."
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "standard"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPosition
            End With
            ReDim Preserve .Item(index)
            .Item(index) = tmpItem


            'Insert 'help' option in the collection
            Dim helpItem As alnerel.MyCommandItem = Nothing
            index += 1
            syntaxPosition += 1

            ' The help entry is not started from InitializeMyCommandItem, so it gets none of that
            ' helper's setup. It has no input control, and only its own color and IsHelpItem set
            ' it apart.
            With helpItem
                .Index = index
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Help takes the last position, 8.
                .SyntaxPosition = syntaxPosition
            End With

            ReDim Preserve .Item(index)
            .Item(index) = helpItem
            ' The final index is 3, so Count becomes 4; it is set after the last ReDim so that it
            ' matches the array length.
            .Count = index + 1

        End With
    End Function
End Module
