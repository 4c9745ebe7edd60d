''' <summary>
''' Builds the option list for the delete allowed-program leaf: a program path, a configuration
''' profile and a help item, appended in that order. Each input block starts from a fresh
''' InitializeMyCommandItem result, fills it in, grows Item with ReDim Preserve and stores it at
''' Ind, so indexes run 0 to 2 and syntax positions run 5 to 7. Profile choices are written through
''' the shared IncrementComboIndex counter, with the display text before the switch for each choice.
''' </summary>
Module Netsh_Firewall_Delete_AllowedProgram


    Public Function InitializeNetshFirewallDeleteAllowedProgramData() As MyCommandItemCollection
        InitializeNetshFirewallDeleteAllowedProgramData.ExtractDataOfSelectedItemOnly = False
        ' A leaf list: no item here has child commands.
        InitializeNetshFirewallDeleteAllowedProgramData.IsEndOfBranch = True
        InitializeNetshFirewallDeleteAllowedProgramData.CurrentlySelectedItemIndex = -1
        Dim o As New MyCommandItem
        Dim Ind As Integer = -1
        Dim sp As Integer = 4
        '----------------------------------------------------------------------------------------------
        o = InitializeMyCommandItem()
        Ind += 1
        ' sp starts at 4 and is incremented first, so program takes syntax position 5.
        sp += 1
        o.Index = Ind
        o.DisplayName = "Program"
        o.Switch = "program="
        o.InputControlType = InputControlTypeEnum.TextBox
        ' Program is a text box with a file-open browse dialog. It is the only item here that is
        ' both required and auto-quoted.
        o.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        o.IsRequired = True
        o.AutoQuote = True
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        o.SyntaxPosition = sp
        ReDim Preserve InitializeNetshFirewallDeleteAllowedProgramData.Item(Ind)
        InitializeNetshFirewallDeleteAllowedProgramData.Item(Ind) = o
        '----------------------------------------------------------------------------------------------
        o = InitializeMyCommandItem()
        Ind += 1
        sp += 1
        o.Index = Ind
        o.DisplayName = "Configuration Profile"
        o.Switch = "profile="
        o.InputControlType = InputControlTypeEnum.ComboBox
        ' Four profile choices in slots 0 to 3. Count 4 is kept in step by hand, and the choices
        ' match those in the port-opening lists.
        ReDim o.ComboBoxItems.Item(3)
        o.ComboBoxItems.Count = 4
        ' This call prepares the shared combo counter before the pairs are written; keep each
        ' display text directly before its switch.
        Declarations.IncrementComboIndex(True, True)
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Apply to domain & standard profile (not to public profile)."
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "all"
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Apply to the active profile."
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "current"
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Apply to the domain profile."
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "domain"
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Apply to the standard (i.e. private) profile."
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "standard"
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        o.SyntaxPosition = sp
        ReDim Preserve InitializeNetshFirewallDeleteAllowedProgramData.Item(Ind)
        InitializeNetshFirewallDeleteAllowedProgramData.Item(Ind) = o
        '----------------------------------------------------------------------------------------------
        Dim h As New MyCommandItem
        Ind += 1
        sp += 1
        h.Index = Ind
        h.DisplayName = "Help"
        h.Switch = "/?"
        h.ExecuteOnDBLClick = True
        h.PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
        h.IsHelpItem = True
        h.SyntaxPosition = sp
        ReDim Preserve InitializeNetshFirewallDeleteAllowedProgramData.Item(Ind)
        InitializeNetshFirewallDeleteAllowedProgramData.Item(Ind) = h
        ' The last index, 2, gives Count 3.
        InitializeNetshFirewallDeleteAllowedProgramData.Count = Ind + 1
    End Function
    
End Module
