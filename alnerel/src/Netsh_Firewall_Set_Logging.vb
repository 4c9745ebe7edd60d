''' <summary>
''' Builds the leaf options for the firewall logging settings: four required value entries and then
''' a help entry. The value entries are log file, maximum file size, dropped-packet logging and
''' successful-connection logging. Each entry is prepared in NewItm, numbered by IDX from 0 and by
''' SOB from 5, and appended with ReDim Preserve, so the array order is the syntax order. The four
''' value entries name one another in DependencyPolicies, which ties them into one group. The two
''' logging combos draw their option slots through IncrementComboIndex, and Count is derived from
''' IDX at the end.
''' </summary>
Module Netsh_Firewall_Set_Logging

    ''' <summary>
    ''' With works on the function's return variable, so the filled collection is what the caller
    ''' gets back without a Return statement.
    ''' </summary>
    Public Function InitializeNetshFirewallSetLoggingData() As MyCommandItemCollection

        Dim SOB As Integer

        Dim IDX As Integer

        With InitializeNetshFirewallSetLoggingData

            .ExtractDataOfSelectedItemOnly = False


            ' No entry added below sets a SubCommandsCollection, unlike the menu entries in
            ' Netsh_Firewall_Delete.
            .IsEndOfBranch = True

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
            ' IDX goes from -1 to 0 and SOB from 4 to 5 before the first entry is stamped. The
            ' later entries reach indices 1 to 3 and positions 6 to 8.
            IDX = IDX + 1
            SOB = SOB + 1
            NewItm.Index = IDX
            NewItm.DisplayName = "Log File"
            NewItm.Switch = "filelocation="
            ' Each of the four value entries lists the other three switches with the same "^14~0"
            ' suffix. Renaming any switch means editing the three other DependencyPolicies strings
            ' too.
            NewItm.DependencyPolicies = "maxfilesize=^14~0,droppedpackets=^14~0,connections=^14~0"
            NewItm.InputControlType = InputControlTypeEnum.TextBox
            ' The path is typed or picked through a save-file browse dialog. AutoQuote is set only
            ' on this entry, the one value here that is a file path.
            NewItm.BrowseDialogType = BrowseDialogTypeStruct.FileSave
            NewItm.IsRequired = True
            NewItm.AutoQuote = True
            NewItm.ConcatenateTextValueToPrevText = True
            NewItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            NewItm.SyntaxPosition = SOB
            ReDim Preserve .Item(IDX)
            .Item(IDX) = NewItm


            ' A fresh item keeps the file entry's browse dialog and AutoQuote settings from
            ' carrying into the size entry.
            NewItm = InitializeMyCommandItem()
            IDX = IDX + 1
            SOB = SOB + 1
            NewItm.Index = IDX
            NewItm.DisplayName = "Maximum File Size"
            NewItm.Switch = "maxfilesize="
            NewItm.DependencyPolicies = "filelocation=^14~0,droppedpackets=^14~0,connections=^14~0"
            ' This is a plain text box with no browse dialog and no AutoQuote, unlike the log file
            ' entry above.
            NewItm.InputControlType = InputControlTypeEnum.TextBox
            NewItm.IsRequired = True
            NewItm.ConcatenateTextValueToPrevText = True
            NewItm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            NewItm.SyntaxPosition = SOB

            ReDim Preserve .Item(IDX)
            .Item(IDX) = NewItm


            NewItm = InitializeMyCommandItem()
            IDX = IDX + 1
            SOB = SOB + 1
            NewItm.Index = IDX
            NewItm.DisplayName = "Dropped Packets Logging"
            NewItm.Switch = "droppedpackets="
            NewItm.DependencyPolicies = "filelocation=^14~0,maxfilesize=^14~0,connections=^14~0"
            NewItm.InputControlType = InputControlTypeEnum.ComboBox
            NewItm.IsRequired = True
            ' An upper bound of 1 gives two slots, matching Count 2 and the enable/disable pair.
            ' The connections entry repeats the same sizing.
            ReDim NewItm.ComboBoxItems.Item(1)
            NewItm.ComboBoxItems.Count = 2

            ' This must run before the first option of each list; both combo entries in this
            ' module make the call.
            IncrementComboIndex(True, True)


            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Log in firewall."
            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enable"

            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Do not log in firewall."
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
            NewItm.DisplayName = "Successful Connections Logging"
            NewItm.Switch = "connections="
            NewItm.DependencyPolicies = "filelocation=^14~0,maxfilesize=^14~0,droppedpackets=^14~0"
            NewItm.InputControlType = InputControlTypeEnum.ComboBox
            NewItm.IsRequired = True
            ' The same two-slot list as the dropped-packets entry, filled with the same
            ' enable/disable switches.
            ReDim NewItm.ComboBoxItems.Item(1)
            NewItm.ComboBoxItems.Count = 2

            IncrementComboIndex(True, True)


            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Log in firewall."
            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enable"

            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Do not log in firewall."
            NewItm.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disable"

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
            ' Help is appended last, with index 4 and syntax position 9, so Count becomes 5.
            IDX = IDX + 1
            SOB = SOB + 1
            ' It is created with New rather than InitializeMyCommandItem and carries no
            ' DependencyPolicies, so it stays outside the linked group of value entries.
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
