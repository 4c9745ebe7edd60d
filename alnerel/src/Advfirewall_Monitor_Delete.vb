' Builds the leaf collection for deleting security associations under the monitor context. It
' holds a required choice between main-mode and quick-mode SA, an address choice whose only entry
' is "all", and a help entry. Items are appended with indices 0 to 2 and syntax positions 5 to 7.
Option Explicit On
Option Strict On

Module Advfirewall_Monitor_Delete
    Function InitializeAdvfirewallMonitorDeleteData() As MyCommandItemCollection
        InitializeAdvfirewallMonitorDeleteData = Nothing
        InitializeAdvfirewallMonitorDeleteData.ExtractDataOfSelectedItemOnly = False
        InitializeAdvfirewallMonitorDeleteData.IsEndOfBranch = True
        InitializeAdvfirewallMonitorDeleteData.CurrentlySelectedItemIndex = -1
        Dim tmpData As New MyCommandItem
        Dim icount As Integer = -1
        Dim scount As Integer = 4

        tmpData = InitializeMyCommandItem()
        icount += 1 : scount += 1
        tmpData.Index = icount
        ' Neither list item here sets a Switch of its own; the only switches are those of their
        ' entries, such as mmsa and qmsa.
        tmpData.DisplayName = "Main Mode SA/Quick Mode SA"
        tmpData.InputControlType = InputControlTypeEnum.ComboBox
        ' This choice is required; the address choice below is not.
        tmpData.IsRequired = True
        ReDim tmpData.ComboBoxItems.Item(1)
        tmpData.ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        tmpData.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Main Mode Security Association"
        tmpData.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "mmsa"
        tmpData.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Quick Mode Security Association"
        tmpData.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "qmsa"
        ' This item is the only one in the file with ForceTextValueColorToSwitchColor set.
        tmpData.ForceTextValueColorToSwitchColor = True
        tmpData.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpData.SyntaxPosition = scount
        ReDim Preserve InitializeAdvfirewallMonitorDeleteData.Item(icount)
        InitializeAdvfirewallMonitorDeleteData.Item(icount) = tmpData

        tmpData = InitializeMyCommandItem()
        icount += 1 : scount += 1
        tmpData.Index = icount
        tmpData.DisplayName = "Source IP | Destination IP"
        tmpData.InputControlType = InputControlTypeEnum.ComboBox
        ' The list has a single "all" entry: bound 0, Count 1.
        ReDim tmpData.ComboBoxItems.Item(0)
        tmpData.ComboBoxItems.Count = 1
        IncrementComboIndex(True, True)
        tmpData.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "All (default)"
        tmpData.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "all"
        tmpData.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpData.SyntaxPosition = scount
        ReDim Preserve InitializeAdvfirewallMonitorDeleteData.Item(icount)
        InitializeAdvfirewallMonitorDeleteData.Item(icount) = tmpData

        Dim TMPHELPITEM As New MyCommandItem
        icount += 1 : scount += 1
        TMPHELPITEM.Index = icount
        TMPHELPITEM.DisplayName = "Help"
        TMPHELPITEM.Switch = "?"
        TMPHELPITEM.ExecuteOnDBLClick = True
        TMPHELPITEM.PermanentBgColor = globalHelpItemBackgroundColoR_
        TMPHELPITEM.IsHelpItem = True
        TMPHELPITEM.SyntaxPosition = scount
        ReDim Preserve InitializeAdvfirewallMonitorDeleteData.Item(icount)
        InitializeAdvfirewallMonitorDeleteData.Item(icount) = TMPHELPITEM

        ' Count = 2 + 1 = 3.
        InitializeAdvfirewallMonitorDeleteData.Count = icount + 1
    End Function
End Module
