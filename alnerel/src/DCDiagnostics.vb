' Builds and returns a fixed table of command-line options, labelled for domain controller
' diagnostics. A single function fills a MyCommandItemCollection one entry at a time. Each entry
' gets a display name, a switch, an input control type (text box, check box or combo box), a
' background colour group and a place in the command syntax. Some entries also get ExclusiveList
' and DependencyPolicies strings that name other switches. Two counters advance in step, and the
' array grows by one slot per entry; Count is written only after the closing help entry is stored.
Option Strict On
Option Explicit On 



''' <summary>
''' Keeps no state between calls: its only member creates a new collection on every call, so each
''' caller gets its own table rather than a shared one.
''' </summary>
Module DCDiagnostics
    ''' <summary>
    ''' Fills the collection in a fixed order: credentials first, then output and test selection,
    ''' then the options tied to particular tests, and the help entry last. The order of the blocks
    ''' decides each entry's Index and SyntaxPosition, so moving a block renumbers every entry after
    ''' it.
    ''' </summary>
    Public Function InitializeDCDiagnosticsData() As MyCommandItemCollection
        Dim myMyCommandItemCollection As MyCommandItemCollection
        myMyCommandItemCollection = New MyCommandItemCollection
        With myMyCommandItemCollection
            ' The collection is marked so that data is taken from every entry, not just the
            ' selected one.
            .ExtractDataOfSelectedItemOnly = False
            ' The collection is flagged as the end of a branch before any entries are added.
            .IsEndOfBranch = True
            ' -1 is outside the 0-based range filled below, so no entry starts out selected.
            .CurrentlySelectedItemIndex = -1
        End With
        Dim myCommandItem As MyCommandItem
        myCommandItem = New MyCommandItem

        ' Slot counter: it starts one below zero and is incremented before each entry is stored,
        ' so the first entry lands in slot 0 and the last value is the highest index.
        Dim i As Integer = -1
        ' Syntax-position counter: it is incremented alongside i, so every entry ends with
        ' SyntaxPosition equal to Index + 3. For example, the first entry gets Index 0 and
        ' SyntaxPosition 3.
        Dim k As Integer = 2


        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '''BEGIN SETTING DATA
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        myCommandItem = InitializeMyCommandItem()
        ' Every block repeats the same pattern: fetch a starting item, advance both counters, set
        ' the fields, then grow the array and store the item. Each entry therefore starts from
        ' whatever InitializeMyCommandItem returns, not from the previous entry's settings.
        i = i + 1
        k = k + 1
        myCommandItem.Index = i
        ' Slot 0: the target server, entered as free text after its switch.
        myCommandItem.DisplayName = "Domain Controller"
        myCommandItem.Switch = "/s:"
        myCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ' Every entry whose switch ends in a colon sets this flag, and no check-box entry does.
        ' The switch-less combo entries (DNS Test, DC Promo Type) leave it unset.
        myCommandItem.ConcatenateTextValueToPrevText = True
        ' Colour group 3 is used only by the first three entries, which are the server and
        ' credential fields.
        myCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        myCommandItem.SyntaxPosition = k
        ' ReDim Preserve keeps the entries already stored and extends the upper bound to i. Each
        ' block therefore grows the array by exactly one slot before writing into it.
        ReDim Preserve myMyCommandItemCollection.Item(i)
        ' The store follows the resize. Writing to slot i before the array reaches that bound
        ' would go past its end.
        myMyCommandItemCollection.Item(i) = myCommandItem

        myCommandItem = InitializeMyCommandItem()
        i = i + 1
        k = k + 1
        myCommandItem.Index = i
        myCommandItem.DisplayName = "Domain\Username"
        myCommandItem.Switch = "/u:"
        ' Offers a user-picker browse dialog for this field, unlike the free-text server field
        ' above it.
        myCommandItem.BrowseDialogType = BrowseDialogTypeStruct.Users
        myCommandItem.InputControlType = InputControlTypeEnum.TextBox
        myCommandItem.ConcatenateTextValueToPrevText = True
        myCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        myCommandItem.SyntaxPosition = k
        ReDim Preserve myMyCommandItemCollection.Item(i)
        myMyCommandItemCollection.Item(i) = myCommandItem

        myCommandItem = InitializeMyCommandItem()
        i = i + 1
        k = k + 1
        myCommandItem.Index = i
        myCommandItem.DisplayName = "Password"
        myCommandItem.Switch = "/p:"
        ' Names the /u: switch from the entry above, so the password field's policy is tied to the
        ' username entry. The text after the caret is passed through unchanged for the consumer of
        ' DependencyPolicies to read.
        myCommandItem.DependencyPolicies = "/u:^14~24"
        ' Flags the value as a password, the only entry in the table with this flag.
        myCommandItem.IsPassword = True
        myCommandItem.InputControlType = InputControlTypeEnum.TextBox
        myCommandItem.ConcatenateTextValueToPrevText = True
        myCommandItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        myCommandItem.SyntaxPosition = k
        ReDim Preserve myMyCommandItemCollection.Item(i)
        myMyCommandItemCollection.Item(i) = myCommandItem

        myCommandItem = InitializeMyCommandItem()
        i = i + 1
        k = k + 1
        myCommandItem.Index = i
        myCommandItem.DisplayName = "Quiet Mode"
        myCommandItem.Switch = "/q"
        ' Quiet and Verbose name each other in ExclusiveList, a switch followed by a minus sign.
        ' If either switch text changes, both lists must change with it.
        myCommandItem.ExclusiveList = "/v-"
        myCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        ' Colour group 1 covers most of the table: output, test selection and the test-specific
        ' options outside group 2.
        myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myCommandItem.SyntaxPosition = k
        ReDim Preserve myMyCommandItemCollection.Item(i)
        myMyCommandItemCollection.Item(i) = myCommandItem

        myCommandItem = InitializeMyCommandItem()
        i = i + 1
        k = k + 1
        myCommandItem.Index = i
        myCommandItem.DisplayName = "Verbose"
        myCommandItem.Switch = "/v"
        myCommandItem.ExclusiveList = "/q-"
        myCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myCommandItem.SyntaxPosition = k
        ReDim Preserve myMyCommandItemCollection.Item(i)
        myMyCommandItemCollection.Item(i) = myCommandItem

        myCommandItem = InitializeMyCommandItem()
        i = i + 1
        k = k + 1
        myCommandItem.Index = i
        myCommandItem.DisplayName = "Naming Context"
        myCommandItem.Switch = "/n:"
        myCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ' AutoQuote is set here and on the other entries whose values are names, paths or DNS
        ' names. It is left off the server, username, password, Skip Test, Test, Test Domain and
        ' DC Promo Type entries.
        myCommandItem.AutoQuote = True
        myCommandItem.ConcatenateTextValueToPrevText = True
        myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myCommandItem.SyntaxPosition = k
        ReDim Preserve myMyCommandItemCollection.Item(i)
        myMyCommandItemCollection.Item(i) = myCommandItem

        myCommandItem = InitializeMyCommandItem()
        i = i + 1
        k = k + 1
        myCommandItem.Index = i
        myCommandItem.DisplayName = "Redirect All Output To File"
        myCommandItem.Switch = "/f:"
        ' Offers a save-file dialog, as the two XML-related entries further down also do.
        myCommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileSave
        myCommandItem.InputControlType = InputControlTypeEnum.TextBox
        myCommandItem.AutoQuote = True
        myCommandItem.ConcatenateTextValueToPrevText = True
        myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myCommandItem.SyntaxPosition = k
        ReDim Preserve myMyCommandItemCollection.Item(i)
        myMyCommandItemCollection.Item(i) = myCommandItem

        myCommandItem = InitializeMyCommandItem()
        i = i + 1
        k = k + 1
        myCommandItem.Index = i
        myCommandItem.DisplayName = "Comprehensive"
        myCommandItem.Switch = "/c"
        ' Comprehensive excludes /test:, and Test excludes it back through its own list further
        ' down.
        myCommandItem.ExclusiveList = "/test:-"
        myCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myCommandItem.SyntaxPosition = k
        ReDim Preserve myMyCommandItemCollection.Item(i)
        myMyCommandItemCollection.Item(i) = myCommandItem

        myCommandItem = InitializeMyCommandItem()
        i = i + 1
        k = k + 1
        myCommandItem.Index = i
        myCommandItem.DisplayName = "Skip Test"
        myCommandItem.Switch = "/skip:"
        myCommandItem.ExclusiveList = "/test:-"
        ' Skip Test depends on /c being chosen, and like Comprehensive it excludes /test:.
        myCommandItem.DependencyPolicies = "/c^14~24"
        myCommandItem.InputControlType = InputControlTypeEnum.ComboBox
        ' Count and the ReDim upper bound must agree: 30 items means an upper bound of 29. Adding
        ' an option means changing both numbers and adding the new index pair.
        myCommandItem.ComboBoxItems.Count = 30
        ReDim myCommandItem.ComboBoxItems.Item(29)
        ' The values here are bare test names without a leading slash, because the chosen value is
        ' placed after the /skip: switch text.
        myCommandItem.ComboBoxItems.Item(0).DisplayName = "Advertising"
        myCommandItem.ComboBoxItems.Item(0).Switch = "advertising"
        myCommandItem.ComboBoxItems.Item(1).DisplayName = "Check security descriptor reference domains"
        myCommandItem.ComboBoxItems.Item(1).Switch = "checksdrefdom"
        myCommandItem.ComboBoxItems.Item(2).DisplayName = "Cross reference validation"
        myCommandItem.ComboBoxItems.Item(2).Switch = "crossrefvalidation"
        myCommandItem.ComboBoxItems.Item(3).DisplayName = "Cutoff Servers"
        myCommandItem.ComboBoxItems.Item(3).Switch = "cutoffservers"
        myCommandItem.ComboBoxItems.Item(4).DisplayName = "DcPromo"
        myCommandItem.ComboBoxItems.Item(4).Switch = "dcpromo"
        myCommandItem.ComboBoxItems.Item(5).DisplayName = "DFSR event"
        myCommandItem.ComboBoxItems.Item(5).Switch = "dfsrevent"
        myCommandItem.ComboBoxItems.Item(6).DisplayName = "DNS"
        myCommandItem.ComboBoxItems.Item(6).Switch = "dns"
        myCommandItem.ComboBoxItems.Item(7).DisplayName = "File replication system event"
        myCommandItem.ComboBoxItems.Item(7).Switch = "frsevent"
        myCommandItem.ComboBoxItems.Item(8).DisplayName = "File replication system SYSVOL"
        myCommandItem.ComboBoxItems.Item(8).Switch = "frssysvol"
        myCommandItem.ComboBoxItems.Item(9).DisplayName = "Fsmo Check"
        myCommandItem.ComboBoxItems.Item(9).Switch = "fsmocheck"
        myCommandItem.ComboBoxItems.Item(10).DisplayName = "Intersite Replication"
        myCommandItem.ComboBoxItems.Item(10).Switch = "intersite"
        myCommandItem.ComboBoxItems.Item(11).DisplayName = "Knowledge consistency checker event"
        myCommandItem.ComboBoxItems.Item(11).Switch = "kccevent"
        myCommandItem.ComboBoxItems.Item(12).DisplayName = "Knows Of Role Holders"
        myCommandItem.ComboBoxItems.Item(12).Switch = "knowsofroleholders"
        myCommandItem.ComboBoxItems.Item(13).DisplayName = "Locator"
        myCommandItem.ComboBoxItems.Item(13).Switch = "locatorcheck"
        myCommandItem.ComboBoxItems.Item(14).DisplayName = "Machine Account"
        myCommandItem.ComboBoxItems.Item(14).Switch = "machineaccount"
        myCommandItem.ComboBoxItems.Item(15).DisplayName = "Naming context security descriptors"
        myCommandItem.ComboBoxItems.Item(15).Switch = "ncsecdesc"
        myCommandItem.ComboBoxItems.Item(16).DisplayName = "Net Logons"
        myCommandItem.ComboBoxItems.Item(16).Switch = "netlogons"
        myCommandItem.ComboBoxItems.Item(17).DisplayName = "Objects replicated"
        myCommandItem.ComboBoxItems.Item(17).Switch = "objectsreplicated"
        myCommandItem.ComboBoxItems.Item(18).DisplayName = "Outbound Secure Channels"
        myCommandItem.ComboBoxItems.Item(18).Switch = "outboundsecurechannels"
        myCommandItem.ComboBoxItems.Item(19).DisplayName = "Register in DNS"
        myCommandItem.ComboBoxItems.Item(19).Switch = "registerindns"
        myCommandItem.ComboBoxItems.Item(20).DisplayName = "Replications"
        myCommandItem.ComboBoxItems.Item(20).Switch = "replications"
        myCommandItem.ComboBoxItems.Item(21).DisplayName = "RID manager"
        myCommandItem.ComboBoxItems.Item(21).Switch = "ridmanager"
        myCommandItem.ComboBoxItems.Item(22).DisplayName = "Security Error"
        myCommandItem.ComboBoxItems.Item(22).Switch = "CheckSecurityError"
        myCommandItem.ComboBoxItems.Item(23).DisplayName = "Services"
        myCommandItem.ComboBoxItems.Item(23).Switch = "services"
        myCommandItem.ComboBoxItems.Item(24).DisplayName = "System log"
        myCommandItem.ComboBoxItems.Item(24).Switch = "systemlog"
        myCommandItem.ComboBoxItems.Item(25).DisplayName = "SysVol"
        myCommandItem.ComboBoxItems.Item(25).Switch = "sysvolcheck"
        myCommandItem.ComboBoxItems.Item(26).DisplayName = "Topology"
        myCommandItem.ComboBoxItems.Item(26).Switch = "topology"
        myCommandItem.ComboBoxItems.Item(27).DisplayName = "Verify enterprise references"
        myCommandItem.ComboBoxItems.Item(27).Switch = "verifyenterprisereferences"
        myCommandItem.ComboBoxItems.Item(28).DisplayName = "Verify references"
        myCommandItem.ComboBoxItems.Item(28).Switch = "verifyreferences"
        myCommandItem.ComboBoxItems.Item(29).DisplayName = "Verify replicas"
        myCommandItem.ComboBoxItems.Item(29).Switch = "verifyreplicas"
        myCommandItem.ConcatenateTextValueToPrevText = True
        myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myCommandItem.SyntaxPosition = k
        ReDim Preserve myMyCommandItemCollection.Item(i)
        myMyCommandItemCollection.Item(i) = myCommandItem

        myCommandItem = InitializeMyCommandItem()
        i = i + 1
        k = k + 1
        myCommandItem.Index = i
        ' Test is the single-test selector, and its chosen value follows /test: the same way the
        ' Skip Test values follow /skip:.
        myCommandItem.DisplayName = "Test"
        myCommandItem.Switch = "/test:"
        ' Two exclusions joined back to back, each a switch followed by a minus sign: choosing
        ' Test excludes both Skip Test and Comprehensive.
        myCommandItem.ExclusiveList = "/skip:-/c-"
        myCommandItem.InputControlType = InputControlTypeEnum.ComboBox
        ' Here Count is 31 with an upper bound of 30, one more than the Skip Test list.
        myCommandItem.ComboBoxItems.Count = 31
        ReDim myCommandItem.ComboBoxItems.Item(30)
        myCommandItem.ComboBoxItems.Item(0).DisplayName = "Advertising"
        myCommandItem.ComboBoxItems.Item(0).Switch = "advertising"
        myCommandItem.ComboBoxItems.Item(1).DisplayName = "Check security descriptor reference domains"
        myCommandItem.ComboBoxItems.Item(1).Switch = "checksdrefdom"
        ' Connectivity appears only in this list. From here on, every index is one higher than the
        ' same test in the Skip Test list; Security Error, for example, is 22 there and 23 here.
        myCommandItem.ComboBoxItems.Item(2).DisplayName = "Connectivity"
        myCommandItem.ComboBoxItems.Item(2).Switch = "connectivity"
        myCommandItem.ComboBoxItems.Item(3).DisplayName = "Cross reference validation"
        myCommandItem.ComboBoxItems.Item(3).Switch = "crossrefvalidation"
        myCommandItem.ComboBoxItems.Item(4).DisplayName = "Cutoff Servers"
        myCommandItem.ComboBoxItems.Item(4).Switch = "cutoffservers"
        myCommandItem.ComboBoxItems.Item(5).DisplayName = "DcPromo"
        myCommandItem.ComboBoxItems.Item(5).Switch = "dcpromo"
        myCommandItem.ComboBoxItems.Item(6).DisplayName = "DFSR event"
        myCommandItem.ComboBoxItems.Item(6).Switch = "dfsrevent"
        myCommandItem.ComboBoxItems.Item(7).DisplayName = "DNS"
        myCommandItem.ComboBoxItems.Item(7).Switch = "dns"
        myCommandItem.ComboBoxItems.Item(8).DisplayName = "File replication system event"
        myCommandItem.ComboBoxItems.Item(8).Switch = "frsevent"
        myCommandItem.ComboBoxItems.Item(9).DisplayName = "File replication system SYSVOL"
        myCommandItem.ComboBoxItems.Item(9).Switch = "frssysvol"
        myCommandItem.ComboBoxItems.Item(10).DisplayName = "Fsmo Check"
        myCommandItem.ComboBoxItems.Item(10).Switch = "fsmocheck"
        myCommandItem.ComboBoxItems.Item(11).DisplayName = "Intersite Replication"
        myCommandItem.ComboBoxItems.Item(11).Switch = "intersite"
        myCommandItem.ComboBoxItems.Item(12).DisplayName = "Knowledge consistency checker event"
        myCommandItem.ComboBoxItems.Item(12).Switch = "kccevent"
        myCommandItem.ComboBoxItems.Item(13).DisplayName = "Knows Of Role Holders"
        myCommandItem.ComboBoxItems.Item(13).Switch = "knowsofroleholders"
        myCommandItem.ComboBoxItems.Item(14).DisplayName = "Locator"
        myCommandItem.ComboBoxItems.Item(14).Switch = "locatorcheck"
        myCommandItem.ComboBoxItems.Item(15).DisplayName = "Machine Account"
        myCommandItem.ComboBoxItems.Item(15).Switch = "machineaccount"
        myCommandItem.ComboBoxItems.Item(16).DisplayName = "Naming context security descriptors"
        myCommandItem.ComboBoxItems.Item(16).Switch = "ncsecdesc"
        myCommandItem.ComboBoxItems.Item(17).DisplayName = "Net Logons"
        myCommandItem.ComboBoxItems.Item(17).Switch = "netlogons"
        myCommandItem.ComboBoxItems.Item(18).DisplayName = "Objects replicated"
        myCommandItem.ComboBoxItems.Item(18).Switch = "objectsreplicated"
        myCommandItem.ComboBoxItems.Item(19).DisplayName = "Outbound Secure Channels"
        myCommandItem.ComboBoxItems.Item(19).Switch = "outboundsecurechannels"
        myCommandItem.ComboBoxItems.Item(20).DisplayName = "Register in DNS"
        myCommandItem.ComboBoxItems.Item(20).Switch = "registerindns"
        myCommandItem.ComboBoxItems.Item(21).DisplayName = "Replications"
        myCommandItem.ComboBoxItems.Item(21).Switch = "replications"
        myCommandItem.ComboBoxItems.Item(22).DisplayName = "RID manager"
        myCommandItem.ComboBoxItems.Item(22).Switch = "ridmanager"
        myCommandItem.ComboBoxItems.Item(23).DisplayName = "Security Error"
        myCommandItem.ComboBoxItems.Item(23).Switch = "checksecurityerror"
        myCommandItem.ComboBoxItems.Item(24).DisplayName = "Services"
        myCommandItem.ComboBoxItems.Item(24).Switch = "services"
        myCommandItem.ComboBoxItems.Item(25).DisplayName = "System log"
        myCommandItem.ComboBoxItems.Item(25).Switch = "systemlog"
        myCommandItem.ComboBoxItems.Item(26).DisplayName = "SysVol"
        myCommandItem.ComboBoxItems.Item(26).Switch = "sysvolcheck"
        myCommandItem.ComboBoxItems.Item(27).DisplayName = "Topology"
        myCommandItem.ComboBoxItems.Item(27).Switch = "topology"
        ' The same switch value as the Skip Test list's entry, with a longer display name. Only
        ' DisplayName differs between the two.
        myCommandItem.ComboBoxItems.Item(28).DisplayName = "Verify enterprise references for FRS and Replication infrastructure"
        myCommandItem.ComboBoxItems.Item(28).Switch = "verifyenterprisereferences"
        myCommandItem.ComboBoxItems.Item(29).DisplayName = "Verify references for FRS and Replication infrastructure"
        myCommandItem.ComboBoxItems.Item(29).Switch = "verifyreferences"
        myCommandItem.ComboBoxItems.Item(30).DisplayName = "Verify replicas"
        myCommandItem.ComboBoxItems.Item(30).Switch = "verifyreplicas"
        myCommandItem.ConcatenateTextValueToPrevText = True
        myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myCommandItem.SyntaxPosition = k
        ReDim Preserve myMyCommandItemCollection.Item(i)
        myMyCommandItemCollection.Item(i) = myCommandItem

        myCommandItem = InitializeMyCommandItem()
        i = i + 1
        k = k + 1
        myCommandItem.Index = i
        ' This entry has no Switch of its own. Each combo value carries a complete switch, so the
        ' chosen value stands alone in the command.
        myCommandItem.DisplayName = "DNS Test"
        ' Policy naming /test: together with the dns value. The same reference is used by the XML
        ' redirect entry below.
        myCommandItem.DependencyPolicies = "/test:dns^14~24"
        myCommandItem.InputControlType = InputControlTypeEnum.ComboBox
        ' DNS Test is the only entry in the table marked as required.
        myCommandItem.IsRequired = True
        myCommandItem.AutoQuote = True

        ' IncrementComboIndex is called once with (True, True) before the list, and once with
        ' (False, False) inside each SetComboBoxData call below. The entries' positions come from
        ' that helper rather than from literal indexes, so keep this call ahead of them. This
        ' block sets no Count and does no ReDim itself.
        IncrementComboIndex(True, True)
        ' Seven values, each a full switch starting with a slash. The order of these calls is the
        ' order in which the helper hands out positions.
        SetComboBoxData(myCommandItem.ComboBoxItems, "All tests", "/Dnsall", IncrementComboIndex(False, False))
        SetComboBoxData(myCommandItem.ComboBoxItems, "Basic tests", "/Dnsbasic", IncrementComboIndex(False, False))
        SetComboBoxData(myCommandItem.ComboBoxItems, "Delegations tests", "/Dnsdelegation", IncrementComboIndex(False, False))
        SetComboBoxData(myCommandItem.ComboBoxItems, "Dynamic update tests", "/Dnsdynamicupdate", IncrementComboIndex(False, False))
        SetComboBoxData(myCommandItem.ComboBoxItems, "External name resolution test", "/Dnsresolveextname", IncrementComboIndex(False, False))
        SetComboBoxData(myCommandItem.ComboBoxItems, "Forwarders and root hints tests", "/Dnsforwarders", IncrementComboIndex(False, False))
        SetComboBoxData(myCommandItem.ComboBoxItems, "Records registration tests", "/Dnsrecordregistration", IncrementComboIndex(False, False))


        ' Set only on the two switch-less combo entries, DNS Test and DC Promo Type, whose combo
        ' values supply the switch text.
        myCommandItem.ForceTextValueColorToSwitchColor = True
        myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myCommandItem.SyntaxPosition = k
        ReDim Preserve myMyCommandItemCollection.Item(i)
        myMyCommandItemCollection.Item(i) = myCommandItem

        myCommandItem = InitializeMyCommandItem()
        i = i + 1
        k = k + 1
        myCommandItem.Index = i
        myCommandItem.DisplayName = "DNS Internet Name"
        myCommandItem.Switch = "/dnsinternetname:"
        ' Names a value of the DNS Test combo (external name resolution), not a top-level switch.
        myCommandItem.DependencyPolicies = "/dnsresolveextname^14~24"
        myCommandItem.InputControlType = InputControlTypeEnum.TextBox
        myCommandItem.AutoQuote = True
        myCommandItem.ConcatenateTextValueToPrevText = True
        myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myCommandItem.SyntaxPosition = k
        ReDim Preserve myMyCommandItemCollection.Item(i)
        myMyCommandItemCollection.Item(i) = myCommandItem

        myCommandItem = InitializeMyCommandItem()
        i = i + 1
        k = k + 1
        myCommandItem.Index = i
        myCommandItem.DisplayName = "Test all servers in this site"
        myCommandItem.Switch = "/a"
        myCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        ' Colour group 2 covers the server-scope check boxes, the ignore and fix options, and the
        ' entries tied to specific tests from the replication source onward, except Domain DNS
        ' Name, DC Promo Type and Forest Root.
        myCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        myCommandItem.SyntaxPosition = k
        ReDim Preserve myMyCommandItemCollection.Item(i)
        myMyCommandItemCollection.Item(i) = myCommandItem

        myCommandItem = InitializeMyCommandItem()
        i = i + 1
        k = k + 1
        myCommandItem.Index = i
        myCommandItem.DisplayName = "Test all servers in the entire enterprise"
        myCommandItem.Switch = "/e"
        myCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        myCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        myCommandItem.SyntaxPosition = k
        ReDim Preserve myMyCommandItemCollection.Item(i)
        myMyCommandItemCollection.Item(i) = myCommandItem


        myCommandItem = InitializeMyCommandItem()
        i = i + 1
        k = k + 1
        myCommandItem.Index = i
        myCommandItem.DisplayName = "ignore superfluous error messages"
        myCommandItem.Switch = "/i"
        myCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        myCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        myCommandItem.SyntaxPosition = k
        ReDim Preserve myMyCommandItemCollection.Item(i)
        myMyCommandItemCollection.Item(i) = myCommandItem

        myCommandItem = InitializeMyCommandItem()
        i = i + 1
        k = k + 1
        myCommandItem.Index = i
        myCommandItem.DisplayName = "fix/Make safe repairs"
        myCommandItem.Switch = "/fix"
        myCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        myCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        myCommandItem.SyntaxPosition = k
        ReDim Preserve myMyCommandItemCollection.Item(i)
        myMyCommandItemCollection.Item(i) = myCommandItem

        myCommandItem = InitializeMyCommandItem()
        i = i + 1
        k = k + 1
        myCommandItem.Index = i
        myCommandItem.DisplayName = "Redirect XML output"
        myCommandItem.Switch = "/x:"
        ' Shares its policy reference (/test: with the dns value) with the DNS Test entry.
        myCommandItem.DependencyPolicies = "/test:dns^14~24"
        myCommandItem.InputControlType = InputControlTypeEnum.TextBox
        myCommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileSave
        myCommandItem.AutoQuote = True
        ' The filter uses the description|pattern pair form read by the standard file dialogs.
        myCommandItem.FileFilterString = "XML files(*.xml)|*.xml"
        myCommandItem.ConcatenateTextValueToPrevText = True
        myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myCommandItem.SyntaxPosition = k
        ReDim Preserve myMyCommandItemCollection.Item(i)
        myMyCommandItemCollection.Item(i) = myCommandItem

        myCommandItem = InitializeMyCommandItem()
        i = i + 1
        k = k + 1
        myCommandItem.Index = i
        myCommandItem.DisplayName = "Add processing instructions that references a stylesheet"
        myCommandItem.Switch = "/xsl:"
        ' Depends on the /x: entry directly above, so the stylesheet option follows the XML output
        ' option.
        myCommandItem.DependencyPolicies = "/x:^14~24"
        myCommandItem.InputControlType = InputControlTypeEnum.TextBox
        myCommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileSave
        myCommandItem.AutoQuote = True
        ' Two description|pattern pairs in one filter string, offering both extensions as separate
        ' choices.
        myCommandItem.FileFilterString = "XSL files(*.xsl)|*.xsl|XSLT files(*.xslt)|*.xslt"
        myCommandItem.ConcatenateTextValueToPrevText = True
        myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myCommandItem.SyntaxPosition = k
        ReDim Preserve myMyCommandItemCollection.Item(i)
        myMyCommandItemCollection.Item(i) = myCommandItem

        myCommandItem = InitializeMyCommandItem()
        i = i + 1
        k = k + 1
        myCommandItem.Index = i
        myCommandItem.DisplayName = "Replication link source DC"
        myCommandItem.Switch = "/ReplSource:"
        ' Ties the replication source field to /test: with the security error test name.
        myCommandItem.DependencyPolicies = "/test:CheckSecurityError^14~24"
        myCommandItem.InputControlType = InputControlTypeEnum.TextBox
        myCommandItem.AutoQuote = True
        myCommandItem.ConcatenateTextValueToPrevText = True
        myCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        myCommandItem.SyntaxPosition = k
        ReDim Preserve myMyCommandItemCollection.Item(i)
        myMyCommandItemCollection.Item(i) = myCommandItem


        myCommandItem = InitializeMyCommandItem()
        i = i + 1
        k = k + 1
        myCommandItem.Index = i
        myCommandItem.DisplayName = "Recreate Machine Account"
        myCommandItem.Switch = "/recreatemachineaccount"
        ' Recreate and Fix Machine Account carry the same policy string, so both follow the same
        ' test choice.
        myCommandItem.DependencyPolicies = "/test:MachineAccount^14~24"
        myCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        myCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        myCommandItem.SyntaxPosition = k
        ReDim Preserve myMyCommandItemCollection.Item(i)
        myMyCommandItemCollection.Item(i) = myCommandItem

        myCommandItem = InitializeMyCommandItem()
        i = i + 1
        k = k + 1
        myCommandItem.Index = i
        myCommandItem.DisplayName = "Fix Machine Account"
        myCommandItem.Switch = "/fixmachineaccount"
        myCommandItem.DependencyPolicies = "/test:MachineAccount^14~24"
        myCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        myCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        myCommandItem.SyntaxPosition = k
        ReDim Preserve myMyCommandItemCollection.Item(i)
        myMyCommandItemCollection.Item(i) = myCommandItem

        myCommandItem = InitializeMyCommandItem()
        i = i + 1
        k = k + 1
        myCommandItem.Index = i
        myCommandItem.DisplayName = "Test Domain"
        myCommandItem.Switch = "/testdomain:"
        ' Two policies separated by a comma, one naming /test: with a test name and one naming /c.
        ' No Site Restriction below repeats this string exactly.
        myCommandItem.DependencyPolicies = "/test:OutboundSecureChannels^14~24,/c^14~24"
        myCommandItem.InputControlType = InputControlTypeEnum.TextBox
        myCommandItem.ConcatenateTextValueToPrevText = True
        myCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        myCommandItem.SyntaxPosition = k
        ReDim Preserve myMyCommandItemCollection.Item(i)
        myMyCommandItemCollection.Item(i) = myCommandItem

        myCommandItem = InitializeMyCommandItem()
        i = i + 1
        k = k + 1
        myCommandItem.Index = i
        myCommandItem.DisplayName = "No Site Restriction"
        myCommandItem.Switch = "/nositerestriction"
        myCommandItem.DependencyPolicies = "/test:OutboundSecureChannels^14~24,/c^14~24"
        myCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        myCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        myCommandItem.SyntaxPosition = k
        ReDim Preserve myMyCommandItemCollection.Item(i)
        myMyCommandItemCollection.Item(i) = myCommandItem

        myCommandItem = InitializeMyCommandItem()
        i = i + 1
        k = k + 1
        myCommandItem.Index = i
        myCommandItem.DisplayName = "Object DN"
        myCommandItem.Switch = "/objectdn:"
        ' Same two-part form as the Test Domain entry, but naming the objects-replicated test.
        myCommandItem.DependencyPolicies = "/test:ObjectsReplicated^14~24,/c^14~24"
        myCommandItem.InputControlType = InputControlTypeEnum.TextBox
        myCommandItem.AutoQuote = True
        myCommandItem.ConcatenateTextValueToPrevText = True
        myCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        myCommandItem.SyntaxPosition = k
        ReDim Preserve myMyCommandItemCollection.Item(i)
        myMyCommandItemCollection.Item(i) = myCommandItem


        myCommandItem = InitializeMyCommandItem()
        i = i + 1
        k = k + 1
        myCommandItem.Index = i
        myCommandItem.DisplayName = "Domain DNS Name"
        myCommandItem.Switch = "/dnsdomain:"
        ' The dcpromo-related entries (Domain DNS Name, DC Promo Type, Forest Root) use ^13 after
        ' the switch where the other policies use ^14. The consumer of DependencyPolicies gives
        ' that text its meaning.
        myCommandItem.DependencyPolicies = "/test:DcPromo^13~24,/test:RegisterInDNS^13~24"
        myCommandItem.InputControlType = InputControlTypeEnum.TextBox
        myCommandItem.AutoQuote = True
        myCommandItem.ConcatenateTextValueToPrevText = True
        myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myCommandItem.SyntaxPosition = k
        ReDim Preserve myMyCommandItemCollection.Item(i)
        myMyCommandItemCollection.Item(i) = myCommandItem

        myCommandItem = InitializeMyCommandItem()
        i = i + 1
        k = k + 1
        myCommandItem.Index = i
        ' Like DNS Test, this entry has no Switch, and each of its four combo values is a complete
        ' switch of its own.
        myCommandItem.DisplayName = "DC Promo Type"
        myCommandItem.DependencyPolicies = "/test:DcPromo^13~24"
        myCommandItem.InputControlType = InputControlTypeEnum.ComboBox
        ' Four items with an upper bound of 3, following the same Count-and-ReDim rule as the test
        ' lists.
        myCommandItem.ComboBoxItems.Count = 4
        ReDim myCommandItem.ComboBoxItems.Item(3)
        myCommandItem.ComboBoxItems.Item(0).DisplayName = "New forest"
        myCommandItem.ComboBoxItems.Item(0).Switch = "/newforest"
        myCommandItem.ComboBoxItems.Item(1).DisplayName = "New tree"
        myCommandItem.ComboBoxItems.Item(1).Switch = "/newtree"
        myCommandItem.ComboBoxItems.Item(2).DisplayName = "Child domain"
        myCommandItem.ComboBoxItems.Item(2).Switch = "/childdomain"
        myCommandItem.ComboBoxItems.Item(3).DisplayName = "Replica DC"
        myCommandItem.ComboBoxItems.Item(3).Switch = "/replicadc"
        myCommandItem.ForceTextValueColorToSwitchColor = True
        myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myCommandItem.SyntaxPosition = k
        ReDim Preserve myMyCommandItemCollection.Item(i)
        myMyCommandItemCollection.Item(i) = myCommandItem
        myCommandItem = InitializeMyCommandItem()
        i = i + 1
        k = k + 1
        myCommandItem.Index = i
        myCommandItem.DisplayName = "Forest Root"
        myCommandItem.Switch = "/forestroot:"
        ' Names the New tree value of the DC Promo Type combo directly above, not a top-level
        ' switch.
        myCommandItem.DependencyPolicies = "/newtree^13~24"
        myCommandItem.InputControlType = InputControlTypeEnum.TextBox
        myCommandItem.AutoQuote = True
        myCommandItem.ConcatenateTextValueToPrevText = True
        myCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myCommandItem.SyntaxPosition = k
        ReDim Preserve myMyCommandItemCollection.Item(i)
        myMyCommandItemCollection.Item(i) = myCommandItem

        ' The help entry is built with New instead of InitializeMyCommandItem, so none of that
        ' helper's starting values apply to it. It sets no InputControlType.
        Dim myHelpItem As New MyCommandItem
        i = i + 1
        k = k + 1
        myHelpItem.Index = i
        myHelpItem.DisplayName = "Help"
        myHelpItem.Switch = "/?"
        ' The only entry set to run on a double click.
        myHelpItem.ExecuteOnDBLClick = True
        ' The help entry has its own background colour, separate from the three item groups.
        myHelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        myHelpItem.IsHelpItem = True
        ' The last entry: Index 27, SyntaxPosition 30.
        myHelpItem.SyntaxPosition = k
        ReDim Preserve myMyCommandItemCollection.Item(i)
        myMyCommandItemCollection.Item(i) = myHelpItem

        ' Count is written once, after the last store, as the final index plus one: i is 27 here,
        ' so Count is 28. Any entry added after the help block must come before this line.
        myMyCommandItemCollection.Count = i + 1

        ' Returns the collection built in this call; nothing in the module keeps a reference to
        ' it.
        Return (myMyCommandItemCollection)
    End Function

End Module
