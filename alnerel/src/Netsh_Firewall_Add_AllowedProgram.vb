''' <summary>
''' Builds the option list for adding an allowed program to the firewall. Each option starts from a
''' fresh InitializeMyCommandItem, takes the next index and syntax position from two running
''' counters, and is appended by growing the result array by one slot. The combo options fill their
''' choice lists through IncrementComboIndex calls. Count is written only after the final Help item
''' is stored, so it equals the array length.
''' </summary>
Module Netsh_Firewall_Add_AllowedProgram

    ''' <summary>
    ''' Builds the "add allowedprogram" option list: five options and Help, six items at
    ''' SyntaxPosition 5 to 10.
    ''' </summary>
    Public Function InitializeNetshFirewallAddAllowedProgramData() As MyCommandItemCollection
        ' False, unlike the Dump/Set/Show list where only the selected alternative supplies data,
        ' because these options sit at separate syntax positions and are combined on one command
        ' line.
        InitializeNetshFirewallAddAllowedProgramData.ExtractDataOfSelectedItemOnly = False
        ' No item here sets SubCommandsCollection, so this list has no deeper level.
        InitializeNetshFirewallAddAllowedProgramData.IsEndOfBranch = True
        ' -1 means no option is selected yet.
        InitializeNetshFirewallAddAllowedProgramData.CurrentlySelectedItemIndex = -1
        ' o is reassigned from InitializeMyCommandItem before each option, so flags such as
        ' IsRequired or BrowseDialogType from the previous option do not carry over.
        Dim o As New MyCommandItem
        ' Ind and sp are both incremented before each item, so indexes start at 0 and positions
        ' start at 5.
        Dim Ind As Integer = -1
        Dim sp As Integer = 4
        '----------------------------------------------------------------------------------------------
        o = InitializeMyCommandItem()
        ' First option: Ind becomes 0 and sp becomes 5.
        Ind += 1
        sp += 1
        o.Index = Ind
        o.DisplayName = "Program"
        o.Switch = "program="
        o.InputControlType = InputControlTypeEnum.TextBox
        ' The path can come from a file-open dialog, but it is still text box input, so it can
        ' also be typed.
        o.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        ' Program and Program Name are the only options here marked IsRequired. Mode, scope,
        ' addresses and profile can be left out.
        o.IsRequired = True
        o.AutoQuote = True
        ' The switch ends in "=", so the value follows it with no space. For example, "program="
        ' and a chosen path give program= followed directly by that path.
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        o.SyntaxPosition = sp
        ' Preserve keeps the items already stored. With Ind 0 this creates the single first slot,
        ' and the assignment below needs it to exist.
        ReDim Preserve InitializeNetshFirewallAddAllowedProgramData.Item(Ind)
        InitializeNetshFirewallAddAllowedProgramData.Item(Ind) = o
        '----------------------------------------------------------------------------------------------
        o = InitializeMyCommandItem()
        Ind += 1
        sp += 1
        o.Index = Ind
        ' Second option: index 1, syntax position 6.
        o.DisplayName = "Program Name"
        o.Switch = "name="
        o.InputControlType = InputControlTypeEnum.TextBox
        o.IsRequired = True
        o.AutoQuote = True
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        o.SyntaxPosition = sp
        ReDim Preserve InitializeNetshFirewallAddAllowedProgramData.Item(Ind)
        InitializeNetshFirewallAddAllowedProgramData.Item(Ind) = o
        '----------------------------------------------------------------------------------------------
        o = InitializeMyCommandItem()
        Ind += 1
        sp += 1
        o.Index = Ind
        ' Third option: index 2, syntax position 7.
        o.DisplayName = "Program Mode (Block Or Allow)"
        o.Switch = "mode="
        o.InputControlType = InputControlTypeEnum.ComboBox
        ' Upper bound 1 gives two slots; Count 2 must match it.
        ReDim o.ComboBoxItems.Item(1)
        o.ComboBoxItems.Count = 2
        ' Once with True before the list. After that, each DisplayName line must be followed
        ' directly by its Switch line, because the slot written depends on the number of calls
        ' before it.
        Declarations.IncrementComboIndex(True, True)
        ' The first pair writes entry 0 ("enable") and the second pair writes entry 1 ("disable"),
        ' filling both slots made above.
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Allow through firewall (default)."
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enable"
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Do not allow through firewall."
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disable"
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        ' The chosen combo entry's Switch follows "mode=", so picking the first entry gives
        ' mode=enable.
        o.SyntaxPosition = sp
        ReDim Preserve InitializeNetshFirewallAddAllowedProgramData.Item(Ind)
        InitializeNetshFirewallAddAllowedProgramData.Item(Ind) = o
        '----------------------------------------------------------------------------------------------
        o = InitializeMyCommandItem()
        Ind += 1
        sp += 1
        o.Index = Ind
        o.DisplayName = "Program Scope"
        ' Fourth option: index 3, syntax position 8.
        o.Switch = "scope="
        o.InputControlType = InputControlTypeEnum.ComboBox
        ' Three choices, upper bound 2.
        ReDim o.ComboBoxItems.Item(2)
        o.ComboBoxItems.Count = 3
        ' Starts this list's pairs. Six calls follow for the three entries: "all", "subnet" and
        ' "custom".
        Declarations.IncrementComboIndex(True, True)
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Allow all traffic through firewall (default)."
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "all"
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Allow only local network (subnet) traffic through firewall."
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "subnet"
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Allow only specified traffic through firewall."
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "custom"
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        o.SyntaxPosition = sp
        ReDim Preserve InitializeNetshFirewallAddAllowedProgramData.Item(Ind)
        InitializeNetshFirewallAddAllowedProgramData.Item(Ind) = o
        '----------------------------------------------------------------------------------------------
        o = InitializeMyCommandItem()
        Ind += 1
        sp += 1
        o.Index = Ind
        ' Fifth option: index 4, syntax position 9. It has neither IsRequired nor AutoQuote,
        ' unlike the program options.
        o.DisplayName = "Custom Scope Addresses"
        o.Switch = "addresses="
        ' Names the scope option's "custom" choice. Keep it in step with that switch and choice
        ' text.
        o.DependencyPolicies = "scope=custom^13~24"
        ' Free text typed after "addresses=".
        o.InputControlType = InputControlTypeEnum.TextBox
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        o.SyntaxPosition = sp
        ReDim Preserve InitializeNetshFirewallAddAllowedProgramData.Item(Ind)
        InitializeNetshFirewallAddAllowedProgramData.Item(Ind) = o
        '----------------------------------------------------------------------------------------------
        o = InitializeMyCommandItem()
        Ind += 1
        sp += 1
        o.Index = Ind
        ' Sixth option: index 5, syntax position 10.
        o.DisplayName = "Configuration Profile"
        o.Switch = "profile="
        o.InputControlType = InputControlTypeEnum.ComboBox
        ' Four choices, upper bound 3.
        ReDim o.ComboBoxItems.Item(3)
        o.ComboBoxItems.Count = 4
        ' Starts this list's pairs. Eight calls follow for four entries, matching Count 4 and
        ' upper bound 3.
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
        ReDim Preserve InitializeNetshFirewallAddAllowedProgramData.Item(Ind)
        InitializeNetshFirewallAddAllowedProgramData.Item(Ind) = o
        '----------------------------------------------------------------------------------------------
        Dim h As New MyCommandItem
        ' Help comes after the profile option at index 5, so it takes index 6 and syntax position
        ' 11.
        Ind += 1
        sp += 1
        h.Index = Ind
        h.DisplayName = "Help"
        h.Switch = "/?"
        h.ExecuteOnDBLClick = True
        ' Uses the help background colour instead of the option group colour, matching the other
        ' help items.
        h.PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
        h.IsHelpItem = True
        h.SyntaxPosition = sp
        ' Grows the array to upper bound 6 before Help is stored. The Count line below is computed
        ' from this same Ind.
        ReDim Preserve InitializeNetshFirewallAddAllowedProgramData.Item(Ind)
        InitializeNetshFirewallAddAllowedProgramData.Item(Ind) = h
        ' Set after all items are stored; Ind + 1 is 6 here.
        InitializeNetshFirewallAddAllowedProgramData.Count = Ind + 1
    End Function
    
End Module
