''' <summary>
''' Builds the option list for the port-opening leaf of the firewall add command: seven input items
''' followed by a help item, appended in order to the returned collection. Each input block starts
''' from a fresh InitializeMyCommandItem result in o, fills in its switch text, input control and
''' flags, grows the Item array by one with ReDim Preserve, and stores o at Ind. Ind and sp advance
''' together, so item indexes run 0 to 7 and syntax positions run 5 to 12, which places every switch
''' after the parent menu's position 4. Combo choices are written through the shared
''' IncrementComboIndex counter in Declarations, so the order of the calls inside each block
''' matters.
''' </summary>
Module Firewall_Add_PortOpening

    Public Function InitializeNetshFirewallAddPortOpeningData() As MyCommandItemCollection
        ' Set to False here, unlike the parent add menu, which sets True; these items are options
        ' of one command rather than alternative subcommands.
        InitializeNetshFirewallAddPortOpeningData.ExtractDataOfSelectedItemOnly = False
        ' Marks this list as a leaf: none of the items built below has a SubCommandsCollection.
        InitializeNetshFirewallAddPortOpeningData.IsEndOfBranch = True
        ' -1 means no item starts out selected, since valid indexes begin at 0.
        InitializeNetshFirewallAddPortOpeningData.CurrentlySelectedItemIndex = -1
        Dim o As New MyCommandItem
        ' Ind and sp are incremented at the start of each block, so the first item gets index 0
        ' and syntax position 5.
        Dim Ind As Integer = -1
        Dim sp As Integer = 4
        '----------------------------------------------------------------------------------------------
        o = InitializeMyCommandItem()
        Ind += 1
        sp += 1
        o.Index = Ind
        o.DisplayName = "Protocol"
        o.Switch = "protocol="
        o.InputControlType = InputControlTypeEnum.ComboBox
        o.IsRequired = True
        ' ReDim with upper bound 2 gives three slots, 0 to 2. Count is set by hand to match and
        ' must change with any added or removed choice.
        ReDim o.ComboBoxItems.Item(2)
        o.ComboBoxItems.Count = 3
        ' The call with True as its first argument prepares the shared counter before the pairs
        ' below are written. Each display text sits directly before its switch, so keep every pair
        ' together and in order when editing.
        Declarations.IncrementComboIndex(True, True)
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "All protocols."
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "all"
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Transmission Control Protocol (TCP)."
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "tcp"
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "User Datagram Protocol (UDP)."
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "udp"
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        o.SyntaxPosition = sp
        ' ReDim Preserve grows the array to Ind+1 slots while keeping the items already stored, so
        ' the new item lands at the end.
        ReDim Preserve InitializeNetshFirewallAddPortOpeningData.Item(Ind)
        InitializeNetshFirewallAddPortOpeningData.Item(Ind) = o
        '----------------------------------------------------------------------------------------------
        o = InitializeMyCommandItem()
        Ind += 1
        sp += 1
        o.Index = Ind
        o.DisplayName = "Port"
        o.Switch = "port="
        o.InputControlType = InputControlTypeEnum.TextBox
        o.IsRequired = True
        ' Port is a plain text box, and nothing in this list checks the range or format of what is
        ' typed.
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        o.SyntaxPosition = sp
        ReDim Preserve InitializeNetshFirewallAddPortOpeningData.Item(Ind)
        InitializeNetshFirewallAddPortOpeningData.Item(Ind) = o
        '----------------------------------------------------------------------------------------------
        o = InitializeMyCommandItem()
        Ind += 1
        sp += 1
        o.Index = Ind
        o.DisplayName = "Port Name"
        o.Switch = "name="
        o.InputControlType = InputControlTypeEnum.TextBox
        o.IsRequired = True
        ' Name is the only auto-quoted item in this list; port and the combo values are left
        ' unquoted.
        o.AutoQuote = True
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        o.SyntaxPosition = sp
        ReDim Preserve InitializeNetshFirewallAddPortOpeningData.Item(Ind)
        InitializeNetshFirewallAddPortOpeningData.Item(Ind) = o
        '----------------------------------------------------------------------------------------------
        o = InitializeMyCommandItem()
        Ind += 1
        sp += 1
        o.Index = Ind
        o.DisplayName = "Port Mode (Block Or Allow)"
        o.Switch = "mode="
        o.InputControlType = InputControlTypeEnum.ComboBox
        ' Two choices in slots 0 and 1. Unlike protocol, port and name, mode is not marked
        ' required.
        ReDim o.ComboBoxItems.Item(1)
        o.ComboBoxItems.Count = 2
        Declarations.IncrementComboIndex(True, True)
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Allow through firewall (default)."
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enable"
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Do not allow through firewall."
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disable"
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        o.SyntaxPosition = sp
        ReDim Preserve InitializeNetshFirewallAddPortOpeningData.Item(Ind)
        InitializeNetshFirewallAddPortOpeningData.Item(Ind) = o
        '----------------------------------------------------------------------------------------------
        o = InitializeMyCommandItem()
        Ind += 1
        sp += 1
        o.Index = Ind
        o.DisplayName = "Port Scope"
        o.Switch = "scope="
        o.InputControlType = InputControlTypeEnum.ComboBox
        ' Three choices in slots 0 to 2. The custom choice is the value that the addresses item
        ' below refers to.
        ReDim o.ComboBoxItems.Item(2)
        o.ComboBoxItems.Count = 3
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
        ReDim Preserve InitializeNetshFirewallAddPortOpeningData.Item(Ind)
        InitializeNetshFirewallAddPortOpeningData.Item(Ind) = o
        '----------------------------------------------------------------------------------------------
        o = InitializeMyCommandItem()
        Ind += 1
        sp += 1
        o.Index = Ind
        o.DisplayName = "Custom Scope Addresses"
        o.Switch = "addresses="
        ' This is the only item with a dependency policy. Its text names the scope= switch with
        ' its custom choice, and the rest of the string is kept as written for the code that reads
        ' it.
        o.DependencyPolicies = "scope=custom^13~24"
        o.InputControlType = InputControlTypeEnum.TextBox
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        o.SyntaxPosition = sp
        ReDim Preserve InitializeNetshFirewallAddPortOpeningData.Item(Ind)
        InitializeNetshFirewallAddPortOpeningData.Item(Ind) = o
        '----------------------------------------------------------------------------------------------
        o = InitializeMyCommandItem()
        Ind += 1
        sp += 1
        o.Index = Ind
        o.DisplayName = "Configuration Profile"
        o.Switch = "profile="
        o.InputControlType = InputControlTypeEnum.ComboBox
        ' Four choices in slots 0 to 3, with Count set to 4 to match.
        ReDim o.ComboBoxItems.Item(3)
        o.ComboBoxItems.Count = 4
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
        ReDim Preserve InitializeNetshFirewallAddPortOpeningData.Item(Ind)
        InitializeNetshFirewallAddPortOpeningData.Item(Ind) = o
        '----------------------------------------------------------------------------------------------
        Dim h As New MyCommandItem
        Ind += 1
        sp += 1
        h.Index = Ind
        h.DisplayName = "Help"
        h.Switch = "/?"
        ' It has no input control; it runs on double-click and is flagged as help with its own
        ' background colour.
        h.ExecuteOnDBLClick = True
        h.PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
        h.IsHelpItem = True
        h.SyntaxPosition = sp
        ReDim Preserve InitializeNetshFirewallAddPortOpeningData.Item(Ind)
        InitializeNetshFirewallAddPortOpeningData.Item(Ind) = h
        ' Count is the number of stored items: the last index, 7, gives 8.
        InitializeNetshFirewallAddPortOpeningData.Count = Ind + 1
    End Function
    
End Module
