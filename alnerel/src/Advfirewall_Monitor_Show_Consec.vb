Option Explicit On
Option Strict On

Module Advfirewall_Monitor_Show_Consec
    ''' <summary>
    ''' Builds the option list in a fixed sequence: Rule, Name, Profile, Verbose, then Help. Index
    ''' and SyntaxPosition both follow that sequence, so reordering the blocks changes both.
    ''' </summary>
    Function InitializeAdvfirewallMonitorShowConsecData() As MyCommandItemCollection
        InitializeAdvfirewallMonitorShowConsecData = Nothing
        InitializeAdvfirewallMonitorShowConsecData.ExtractDataOfSelectedItemOnly = False
        InitializeAdvfirewallMonitorShowConsecData.IsEndOfBranch = True
        InitializeAdvfirewallMonitorShowConsecData.CurrentlySelectedItemIndex = -1
        ' Each option block replaces tmpData wholesale with the value InitializeMyCommandItem
        ' returns, so a flag set on one option by this code, such as AutoQuote on Name, is not
        ' left on the next one.
        Dim tmpData As New MyCommandItem
        Dim icount As Integer = -1
        ' This starts at 5, one higher than the main-mode and delete lists. Rule then takes
        ' position 6, Name 7, Profile 8, Verbose 9 and Help 10.
        Dim scount As Integer = 5


        tmpData = InitializeMyCommandItem()
        ' Both counters rise by one per item and scount starts six above icount, so SyntaxPosition
        ' is Index + 6 for every item here; Rule, for example, gets Index 0 and position 6.
        icount += 1 : scount += 1
        tmpData.Index = icount
        ' Rule is a checkbox with a bare switch. It is added first, so it comes before Name in
        ' syntax order.
        tmpData.DisplayName = "Rule"
        tmpData.Switch = "rule"
        tmpData.InputControlType = InputControlTypeEnum.CheckBox
        tmpData.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpData.SyntaxPosition = scount
        ' The upper bound is the current icount, so after this first block Item holds one slot,
        ' and by Help the bound reaches 4.
        ReDim Preserve InitializeAdvfirewallMonitorShowConsecData.Item(icount)
        InitializeAdvfirewallMonitorShowConsecData.Item(icount) = tmpData

        tmpData = InitializeMyCommandItem()
        icount += 1 : scount += 1
        tmpData.Index = icount
        tmpData.DisplayName = "Name"
        tmpData.Switch = "name="
        tmpData.InputControlType = InputControlTypeEnum.ComboBox
        ReDim tmpData.ComboBoxItems.Item(0)
        tmpData.ComboBoxItems.Count = 1
        ' This call with True, True comes after the ReDim and Count are set, and its return value
        ' is dropped; each IncrementComboIndex(False, True) call that follows supplies the slot
        ' for the next write.
        IncrementComboIndex(True, True)
        ' Each entry is written as a DisplayName line followed by a Switch line, so adding an
        ' entry means raising the ReDim bound and Count together with one more such pair.
        tmpData.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "All"
        tmpData.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "all"
        ' Name is not marked required here, unlike in the main-mode show rule list.
        tmpData.AutoQuote = True
        tmpData.ConcatenateTextValueToPrevText = True
        tmpData.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        tmpData.SyntaxPosition = scount
        ReDim Preserve InitializeAdvfirewallMonitorShowConsecData.Item(icount)
        InitializeAdvfirewallMonitorShowConsecData.Item(icount) = tmpData

        tmpData = InitializeMyCommandItem()
        icount += 1 : scount += 1
        tmpData.Index = icount
        tmpData.DisplayName = "Profile"
        tmpData.Switch = "profile="
        tmpData.InputControlType = InputControlTypeEnum.ComboBox
        ' Five entries with upper bound 4. This list offers active where the main-mode show rule
        ' list offers current.
        ReDim tmpData.ComboBoxItems.Item(4)
        tmpData.ComboBoxItems.Count = 5
        IncrementComboIndex(True, True)
        ' The (default) mark is only label text: nothing in this list preselects Any, and the
        ' collection begins with CurrentlySelectedItemIndex = -1.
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
        ' Profile is joined to the previous text and uses the group 4 colour, as Name does.
        tmpData.ConcatenateTextValueToPrevText = True
        tmpData.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        tmpData.SyntaxPosition = scount
        ReDim Preserve InitializeAdvfirewallMonitorShowConsecData.Item(icount)
        InitializeAdvfirewallMonitorShowConsecData.Item(icount) = tmpData

        tmpData = InitializeMyCommandItem()
        icount += 1 : scount += 1
        tmpData.Index = icount
        tmpData.DisplayName = "Verbose"
        tmpData.Switch = "verbose"
        ' Verbose sets no ComboBoxItems, AutoQuote or joining flag, so those keep whatever
        ' InitializeMyCommandItem returned.
        tmpData.InputControlType = InputControlTypeEnum.CheckBox
        tmpData.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpData.SyntaxPosition = scount
        ReDim Preserve InitializeAdvfirewallMonitorShowConsecData.Item(icount)
        InitializeAdvfirewallMonitorShowConsecData.Item(icount) = tmpData

        ' Help is made with New rather than InitializeMyCommandItem and gets no InputControlType,
        ' and only this block sets ExecuteOnDBLClick and IsHelpItem.
        Dim TMPHELPITEM As New MyCommandItem
        icount += 1 : scount += 1
        TMPHELPITEM.Index = icount
        TMPHELPITEM.DisplayName = "Help"
        TMPHELPITEM.Switch = "?"
        TMPHELPITEM.ExecuteOnDBLClick = True
        TMPHELPITEM.PermanentBgColor = globalHelpItemBackgroundColoR_
        TMPHELPITEM.IsHelpItem = True
        TMPHELPITEM.SyntaxPosition = scount
        ReDim Preserve InitializeAdvfirewallMonitorShowConsecData.Item(icount)
        InitializeAdvfirewallMonitorShowConsecData.Item(icount) = TMPHELPITEM

        ' Five items with indices 0 to 4 give Count = 5.
        InitializeAdvfirewallMonitorShowConsecData.Count = icount + 1
    End Function
End Module
