''' <summary>
''' Builds the option list for the delete port-opening leaf: protocol, port, configuration profile
''' and help, appended in that order. It repeats the protocol, port and profile blocks of the add
''' port-opening list with the same choices and switches, but leaves out name, mode, scope and
''' addresses, so the positions differ: here profile sits at 7 instead of 11. Each block starts from
''' a fresh InitializeMyCommandItem result, grows Item with ReDim Preserve and stores the item at
''' Ind. Indexes run 0 to 3 and syntax positions run 5 to 8.
''' </summary>
Module Netsh_Firewall_Delete_PortOpening

    Public Function InitializeNetshFirewallDeletePortOpeningData() As MyCommandItemCollection
        ' False, as in the other leaf lists, with IsEndOfBranch True because no item has child
        ' commands.
        InitializeNetshFirewallDeletePortOpeningData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshFirewallDeletePortOpeningData.IsEndOfBranch = True
        InitializeNetshFirewallDeletePortOpeningData.CurrentlySelectedItemIndex = -1

        Dim o As New MyCommandItem
        Dim Ind As Integer = -1
        ' Incremented before each item, so positions start at 5, one after the parent menu's 4.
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
        ' Three protocol choices in slots 0 to 2. The call with True first prepares the shared
        ' combo counter, and each display text must stay directly before its switch.
        ReDim o.ComboBoxItems.Item(2)
        o.ComboBoxItems.Count = 3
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
        ' ReDim Preserve keeps the earlier items and adds one slot at index Ind for this item.
        ReDim Preserve InitializeNetshFirewallDeletePortOpeningData.Item(Ind)
        InitializeNetshFirewallDeletePortOpeningData.Item(Ind) = o
        '----------------------------------------------------------------------------------------------
        o = InitializeMyCommandItem()
        Ind += 1
        sp += 1
        o.Index = Ind
        o.DisplayName = "Port"
        o.Switch = "port="
        o.InputControlType = InputControlTypeEnum.TextBox
        ' Protocol and port are required; profile is optional.
        o.IsRequired = True
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        o.SyntaxPosition = sp
        ReDim Preserve InitializeNetshFirewallDeletePortOpeningData.Item(Ind)
        InitializeNetshFirewallDeletePortOpeningData.Item(Ind) = o
        '----------------------------------------------------------------------------------------------
        o = InitializeMyCommandItem()
        Ind += 1
        sp += 1
        o.Index = Ind
        o.DisplayName = "Configuration Profile"
        o.Switch = "profile="
        o.InputControlType = InputControlTypeEnum.ComboBox
        ' Four choices in slots 0 to 3, matching Count 4.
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
        ReDim Preserve InitializeNetshFirewallDeletePortOpeningData.Item(Ind)
        InitializeNetshFirewallDeletePortOpeningData.Item(Ind) = o
        '----------------------------------------------------------------------------------------------
        Dim h As New MyCommandItem
        Ind += 1
        sp += 1
        h.Index = Ind
        h.DisplayName = "Help"
        ' Leaf help items use "/?", while the parent add menu's help uses "?".
        h.Switch = "/?"
        h.ExecuteOnDBLClick = True
        h.PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
        h.IsHelpItem = True
        h.SyntaxPosition = sp
        ReDim Preserve InitializeNetshFirewallDeletePortOpeningData.Item(Ind)
        InitializeNetshFirewallDeletePortOpeningData.Item(Ind) = h
        ' The last index, 3, gives Count 4.
        InitializeNetshFirewallDeletePortOpeningData.Count = Ind + 1
    End Function
    
End Module
