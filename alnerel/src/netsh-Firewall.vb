''' <summary>
''' Builds the option tree for the netsh firewall commands as nested MyCommandItemCollection values,
''' with one function per level. InitializeNetshFirewallData lists the top-level verbs at syntax
''' position 3 and attaches the list from InitializeNetshFirewallShowData, whose entries sit at
''' position 4. Several of those entries attach their own fresh leaf list from
''' InitializeNetshFirewallShowAllowedProgramData, which holds the verbose combo at position 5 and a
''' help entry at 6. In each function a counter starts at -1 and is raised before every entry, so it
''' serves as both the array slot and the Index. Each collection's Count is set to the final counter
''' plus one.
''' </summary>
Module Netsh_Firewall_Show_AllowedProgram
    Public Function InitializeNetshFirewallShowAllowedProgramData() As MyCommandItemCollection
        ' p is the slot counter and m the syntax position. Both are raised before each entry, so
        ' the first entry lands in slot 0 with position 4 + 1 = 5.
        Dim p As Integer = -1
        Dim m As Integer = 0 + 3 + 1
        Dim o As MyCommandItem
        Dim i As New MyCommandItemCollection
        ' The two parent lists set ExtractDataOfSelectedItemOnly to True, but this leaf sets it
        ' False and marks IsEndOfBranch. CurrentlySelectedItemIndex of -1 leaves nothing
        ' preselected.
        i.ExtractDataOfSelectedItemOnly = False
        i.IsEndOfBranch = True
        i.CurrentlySelectedItemIndex = -1
        o = New MyCommandItem

        o = InitializeMyCommandItem()
        p += 1
        m += 1
        o.Index = p
        o.DisplayName = "Verbose Output"
        o.Switch = "verbose="
        o.InputControlType = InputControlTypeEnum.ComboBox
        ' Two combo slots (upper bound 1) match Count = 2. Each label and switch write takes its
        ' slot from a call to IncrementComboIndex rather than a literal, after the first call with
        ' True. The number and order of these calls therefore decide which slot each value lands
        ' in.
        ReDim o.ComboBoxItems.Item(1)
        o.ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Display all available information."
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enable"
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Display only summary information (default)."
        o.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disable"
        o.ConcatenateTextValueToPrevText = True
        o.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        o.SyntaxPosition = m
        ' ReDim Preserve grows the array to p + 1 slots and keeps earlier entries, so Index always
        ' equals the slot the item is stored in.
        ReDim Preserve i.Item(p)
        i.Item(p) = o


        ' The help entry is created with New rather than InitializeMyCommandItem and is flagged
        ' IsHelpItem. It runs on double-click and uses the help background color. With m now at 6,
        ' it follows the verbose option.
        Dim n As New MyCommandItem
        p += 1
        m += 1
        n.Index = p
        n.DisplayName = "Help"
        n.Switch = "/?"
        n.ExecuteOnDBLClick = True
        n.PermanentBgColor = globalHelpItemBackgroundColoR_
        n.IsHelpItem = True
        n.SyntaxPosition = m
        ReDim Preserve i.Item(p)
        i.Item(p) = n

        ' Two entries leave p at 1, so Count = 1 + 1 = 2.
        i.Count = p + 1
        Return i
    End Function
End Module
Module Netsh_Firewall_Show
    ''' <summary>
    ''' Every entry in this list shares the same syntax position, and this list sets
    ''' ExtractDataOfSelectedItemOnly to True.
    ''' </summary>
    Public Function InitializeNetshFirewallShowData() As MyCommandItemCollection
        'Show allows you to display the configuration of the firewall.
        'Allowedprogram Parameter
        'Optional. Displays the list of exceptions for programs that are allowed through the firewall. Each exception contains the process name, path, port number (if relevant), scope, and a value indicating whether connections are silently allowed or a notification is displayed when a listener is bound.

        'allowedprogram { verbose = { enable | disable } }
        '{ enable | disable }
        'Specifies whether to display all available information or only summary information.

        'enable
        'Displays all available information.

        'disable
        'Displays only summary information (default).


        Dim i As New MyCommandItemCollection
        i.ExtractDataOfSelectedItemOnly = True
        i.CurrentlySelectedItemIndex = -1
        Dim k As Integer = -1
        ' All twelve entries use position 4, one past the parent list's 3, and the attached leaf
        ' lists continue at 5 and 6.
        Const n As Integer = 0 + 3 + 1
        k += 1
        ' Fields are written straight into the new array slot after ReDim Preserve. The leaf
        ' builder instead fills a separate item and assigns it.
        ReDim Preserve i.Item(k)
        i.Item(k).DisplayName = "Allowed program"
        i.Item(k).SyntaxPosition = n
        i.Item(k).Switch = "allowedprogram"
        i.Item(k).Index = k
        i.Item(k).ExecuteOnDBLClick = True
        ' Each call builds a new collection, so the six entries that attach one do not share an
        ' instance.
        i.Item(k).SubCommandsCollection = InitializeNetshFirewallShowAllowedProgramData()

        k += 1
        ReDim Preserve i.Item(k)
        i.Item(k).DisplayName = "Configuration"
        i.Item(k).SyntaxPosition = n
        i.Item(k).Switch = "config"
        i.Item(k).Index = k
        i.Item(k).ExecuteOnDBLClick = True
        i.Item(k).SubCommandsCollection = InitializeNetshFirewallShowAllowedProgramData()

        k += 1
        ReDim Preserve i.Item(k)
        i.Item(k).DisplayName = "Current profile"
        i.Item(k).SyntaxPosition = n
        i.Item(k).Switch = "currentprofile"
        i.Item(k).Index = k
        i.Item(k).ExecuteOnDBLClick = True

        k += 1
        ReDim Preserve i.Item(k)
        i.Item(k).DisplayName = "Firewall state"
        i.Item(k).SyntaxPosition = n
        i.Item(k).Switch = "state"
        i.Item(k).Index = k
        i.Item(k).ExecuteOnDBLClick = True
        i.Item(k).SubCommandsCollection = InitializeNetshFirewallShowAllowedProgramData()

        k += 1
        ReDim Preserve i.Item(k)
        i.Item(k).DisplayName = "Help"
        i.Item(k).SyntaxPosition = n
        ' This help entry uses the switch "?" at position 4 and is not flagged IsHelpItem, unlike
        ' the "/?" entry in the leaf list.
        i.Item(k).Switch = "?"
        i.Item(k).Index = k
        i.Item(k).ExecuteOnDBLClick = True

        k += 1
        ReDim Preserve i.Item(k)
        i.Item(k).DisplayName = "ICMP setting"
        i.Item(k).FullName = "Internet Control Message Protocol Configuration"
        i.Item(k).SyntaxPosition = n
        i.Item(k).Switch = "icmpsetting"
        i.Item(k).Index = k
        i.Item(k).ExecuteOnDBLClick = True
        i.Item(k).SubCommandsCollection = InitializeNetshFirewallShowAllowedProgramData()

        k += 1
        ReDim Preserve i.Item(k)
        i.Item(k).DisplayName = "Logging"
        i.Item(k).SyntaxPosition = n
        i.Item(k).Switch = "logging"
        i.Item(k).Index = k
        i.Item(k).ExecuteOnDBLClick = True

        k += 1
        ReDim Preserve i.Item(k)
        i.Item(k).DisplayName = "Mcast bcast rsp"
        i.Item(k).FullName = "Multicast/Broadcast Response Configuration."
        i.Item(k).SyntaxPosition = n
        i.Item(k).Switch = "multicastbroadcastresponse"
        i.Item(k).Index = k
        i.Item(k).ExecuteOnDBLClick = True

        k += 1
        ReDim Preserve i.Item(k)
        i.Item(k).DisplayName = "Notifications"
        i.Item(k).SyntaxPosition = n
        i.Item(k).Switch = "notifications"
        i.Item(k).Index = k
        i.Item(k).ExecuteOnDBLClick = True

        k += 1
        ReDim Preserve i.Item(k)
        i.Item(k).DisplayName = "OP mode"
        i.Item(k).FullName = "Firewall Operational State"
        i.Item(k).SyntaxPosition = n
        i.Item(k).Switch = "opmode"
        i.Item(k).Index = k
        i.Item(k).ExecuteOnDBLClick = True

        k += 1
        ReDim Preserve i.Item(k)
        i.Item(k).DisplayName = "Port opening"
        i.Item(k).SyntaxPosition = n
        i.Item(k).Switch = "portopening"
        i.Item(k).Index = k
        i.Item(k).ExecuteOnDBLClick = True
        i.Item(k).SubCommandsCollection = InitializeNetshFirewallShowAllowedProgramData()

        k += 1
        ReDim Preserve i.Item(k)
        i.Item(k).DisplayName = "Service"
        i.Item(k).SyntaxPosition = n
        i.Item(k).Switch = "service"
        i.Item(k).Index = k
        i.Item(k).ExecuteOnDBLClick = True
        i.Item(k).SubCommandsCollection = InitializeNetshFirewallShowAllowedProgramData()

        ' k ends at 11 after twelve entries, so Count = 12.
        i.Count = k + 1
        Return i
    End Function
End Module

Module Netsh_Firewall
    Public Function InitializeNetshFirewallData() As MyCommandItemCollection
        Dim i As New MyCommandItemCollection
        i.ExtractDataOfSelectedItemOnly = True
        i.CurrentlySelectedItemIndex = -1
        Dim k As Integer = -1
        ' All seven verbs share position 3, and the Show list below continues at 4.
        Const n As Integer = 0 + 2 + 1

        k += 1
        ReDim Preserve i.Item(k)
        i.Item(k).DisplayName = "Add"
        i.Item(k).FullName = "Add Firewall Configuration"
        i.Item(k).SyntaxPosition = n
        i.Item(k).Switch = "add"
        i.Item(k).Index = k
        ' Add, Delete, Set and Show carry a sub-list and are not marked ExecuteOnDBLClick. Dump,
        ' Help and Reset have no sub-list and are marked.
        i.Item(k).SubCommandsCollection = InitializeNetshFirewallAddData()

        k += 1
        ReDim Preserve i.Item(k)
        i.Item(k).DisplayName = "Delete"
        i.Item(k).FullName = "Delete Firewall Configuration"
        i.Item(k).SyntaxPosition = n
        i.Item(k).Switch = "delete"
        i.Item(k).Index = k
        i.Item(k).SubCommandsCollection = InitializeNetshFirewallDeleteData()

        k += 1
        ReDim Preserve i.Item(k)
        i.Item(k).DisplayName = "Dump"
        i.Item(k).SyntaxPosition = n
        i.Item(k).Switch = "dump"
        i.Item(k).Index = k
        i.Item(k).ExecuteOnDBLClick = True

        k += 1
        ReDim Preserve i.Item(k)
        i.Item(k).DisplayName = "Help"
        i.Item(k).SyntaxPosition = n
        i.Item(k).Switch = "help"
        i.Item(k).Index = k
        i.Item(k).ExecuteOnDBLClick = True

        k += 1
        ReDim Preserve i.Item(k)
        i.Item(k).DisplayName = "Reset"
        i.Item(k).FullName = "Reset Firewall Configuration to Default"
        i.Item(k).SyntaxPosition = n
        i.Item(k).Switch = "reset"
        i.Item(k).Index = k
        i.Item(k).ExecuteOnDBLClick = True

        k += 1
        ReDim Preserve i.Item(k)
        i.Item(k).DisplayName = "Set"
        i.Item(k).FullName = "Set Firewall Configuration"
        i.Item(k).SyntaxPosition = n
        i.Item(k).Switch = "set"
        i.Item(k).Index = k
        i.Item(k).SubCommandsCollection = InitializeNetshFirewallSetData()

        k += 1
        ReDim Preserve i.Item(k)
        i.Item(k).DisplayName = "Show"
        i.Item(k).FullName = "Show Firewall Configuration"
        i.Item(k).SyntaxPosition = n
        i.Item(k).Switch = "show"
        i.Item(k).Index = k
        ' Show is the only verb here wired to a builder in this file.
        i.Item(k).SubCommandsCollection = InitializeNetshFirewallShowData()


        ' k ends at 6 after seven verbs, so Count = 7.
        i.Count = k + 1
        Return i
    End Function
End Module
