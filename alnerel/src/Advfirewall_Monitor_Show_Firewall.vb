Option Explicit On
Option Strict On

Module Advfirewall_Monitor_Show_Firewall
    ''' <summary>
    ''' Builds the option list in the sequence Rule, Name, Direction, Profile, Verbose, Help. It
    ''' matches the consec list except for Direction, which is inserted after Name and pushes
    ''' Profile and Verbose one index and one position later.
    ''' </summary>
    Function InitializeAdvfirewallMonitorShowFirewallData() As MyCommandItemCollection
        InitializeAdvfirewallMonitorShowFirewallData = Nothing
        InitializeAdvfirewallMonitorShowFirewallData.ExtractDataOfSelectedItemOnly = False
        InitializeAdvfirewallMonitorShowFirewallData.IsEndOfBranch = True
        InitializeAdvfirewallMonitorShowFirewallData.CurrentlySelectedItemIndex = -1
        ' tmpData is reassigned from InitializeMyCommandItem at the start of every option block,
        ' so AutoQuote set on Name and Direction is not carried into Profile by this code.
        Dim tmpData As New MyCommandItem
        Dim icount As Integer = -1
        ' This starts at 5, so Rule takes position 6, Name 7, Direction 8, Profile 9, Verbose 10
        ' and Help 11.
        Dim scount As Integer = 5


        tmpData = InitializeMyCommandItem()
        ' scount starts six above icount and both rise by one per item, so SyntaxPosition is Index
        ' + 6 for every item; Direction, for example, has Index 2 and position 8.
        icount += 1 : scount += 1
        tmpData.Index = icount
        tmpData.DisplayName = "Rule"
        tmpData.Switch = "rule"
        tmpData.InputControlType = InputControlTypeEnum.CheckBox
        tmpData.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpData.SyntaxPosition = scount
        ' On the first block icount is 0, so ReDim Preserve creates a single slot, and each later
        ' block widens it by one until Help sits at upper bound 5.
        ReDim Preserve InitializeAdvfirewallMonitorShowFirewallData.Item(icount)
        InitializeAdvfirewallMonitorShowFirewallData.Item(icount) = tmpData

        tmpData = InitializeMyCommandItem()
        icount += 1 : scount += 1
        tmpData.Index = icount
        ' Name is not marked required here, unlike in the main-mode show rule list.
        tmpData.DisplayName = "Name"
        tmpData.Switch = "name="
        tmpData.InputControlType = InputControlTypeEnum.ComboBox
        ReDim tmpData.ComboBoxItems.Item(0)
        tmpData.ComboBoxItems.Count = 1
        ' This True, True call comes after the array and Count are set, and its result is dropped;
        ' each following IncrementComboIndex(False, True) call supplies the slot for the next
        ' DisplayName or Switch write.
        IncrementComboIndex(True, True)
        tmpData.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "All"
        tmpData.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "all"

        tmpData.AutoQuote = True
        tmpData.ConcatenateTextValueToPrevText = True
        tmpData.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        tmpData.SyntaxPosition = scount
        ReDim Preserve InitializeAdvfirewallMonitorShowFirewallData.Item(icount)
        InitializeAdvfirewallMonitorShowFirewallData.Item(icount) = tmpData

        tmpData = InitializeMyCommandItem()
        icount += 1 : scount += 1
        tmpData.Index = icount
        tmpData.DisplayName = "Direction"
        ' Direction is not marked required and none of its entries is labelled as the default, so
        ' nothing in this list picks in or out for the user.
        tmpData.Switch = "dir="
        tmpData.InputControlType = InputControlTypeEnum.ComboBox
        ' Upper bound 1 gives two entries, in and out, matching Count = 2. Neither label is marked
        ' as the default.
        ReDim tmpData.ComboBoxItems.Item(1)
        tmpData.ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        ' Each entry is a DisplayName line followed by a Switch line; the two pairs here must
        ' match Count = 2 and the ReDim bound of 1, and changing one without the others leaves
        ' them out of step.
        tmpData.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "In"
        tmpData.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "in"
        tmpData.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Out"
        tmpData.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "out"
        ' Direction is quoted and joined to the previous text, like Name, and uses the same group
        ' 4 colour.
        tmpData.AutoQuote = True
        tmpData.ConcatenateTextValueToPrevText = True
        tmpData.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        tmpData.SyntaxPosition = scount
        ReDim Preserve InitializeAdvfirewallMonitorShowFirewallData.Item(icount)
        InitializeAdvfirewallMonitorShowFirewallData.Item(icount) = tmpData

        tmpData = InitializeMyCommandItem()
        icount += 1 : scount += 1
        tmpData.Index = icount
        tmpData.DisplayName = "Profile"
        tmpData.Switch = "profile="
        tmpData.InputControlType = InputControlTypeEnum.ComboBox
        ' These are the same five profile entries as in the consec list, with active rather than
        ' current.
        ReDim tmpData.ComboBoxItems.Item(4)
        tmpData.ComboBoxItems.Count = 5
        IncrementComboIndex(True, True)
        ' The (default) mark is only in the label text; the collection begins with
        ' CurrentlySelectedItemIndex = -1, and no field here preselects Any.
        tmpData.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Any (default)"
        tmpData.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "any"
        tmpData.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Domain"
        tmpData.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "domain"
        tmpData.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Active"
        tmpData.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "active"
        tmpData.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Private"
        tmpData.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "private"
        tmpData.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Public"
        tmpData.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "public"
        ' Profile joins the previous text but, unlike Name and Direction, is not set to AutoQuote.
        tmpData.ConcatenateTextValueToPrevText = True
        tmpData.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        tmpData.SyntaxPosition = scount
        ReDim Preserve InitializeAdvfirewallMonitorShowFirewallData.Item(icount)
        InitializeAdvfirewallMonitorShowFirewallData.Item(icount) = tmpData

        ' Verbose is a stand-alone checkbox, so it keeps the group 1 colour and is not joined to
        ' the previous text.
        tmpData = InitializeMyCommandItem()
        icount += 1 : scount += 1
        tmpData.Index = icount
        tmpData.DisplayName = "Verbose"
        tmpData.Switch = "verbose"
        ' Verbose takes no ComboBoxItems, so the checkbox supplies only its bare verbose switch
        ' with no value list.
        tmpData.InputControlType = InputControlTypeEnum.CheckBox
        tmpData.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpData.SyntaxPosition = scount
        ReDim Preserve InitializeAdvfirewallMonitorShowFirewallData.Item(icount)
        InitializeAdvfirewallMonitorShowFirewallData.Item(icount) = tmpData

        ' Help is created with New rather than InitializeMyCommandItem and gets no
        ' InputControlType; only this block sets ExecuteOnDBLClick and IsHelpItem, and it uses the
        ' help colour instead of a group colour.
        Dim TMPHELPITEM As New MyCommandItem
        icount += 1 : scount += 1
        TMPHELPITEM.Index = icount
        TMPHELPITEM.DisplayName = "Help"
        TMPHELPITEM.Switch = "?"
        TMPHELPITEM.ExecuteOnDBLClick = True
        TMPHELPITEM.PermanentBgColor = globalHelpItemBackgroundColoR_
        TMPHELPITEM.IsHelpItem = True
        TMPHELPITEM.SyntaxPosition = scount
        ReDim Preserve InitializeAdvfirewallMonitorShowFirewallData.Item(icount)
        InitializeAdvfirewallMonitorShowFirewallData.Item(icount) = TMPHELPITEM

        ' Six items with indices 0 to 4 for the options and 5 for help give Count = 6.
        InitializeAdvfirewallMonitorShowFirewallData.Count = icount + 1
    End Function
End Module
