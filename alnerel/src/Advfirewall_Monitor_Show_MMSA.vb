' Builds the leaf collection for showing main-mode security associations: one address choice
' offering "all", followed by a help entry, at indices 0 and 1.
Option Explicit On
Option Strict On

Module Advfirewall_Monitor_Show_MMSA
    Function InitializeAdvfirewallMonitorShowMMSAData() As MyCommandItemCollection
        InitializeAdvfirewallMonitorShowMMSAData = Nothing
        InitializeAdvfirewallMonitorShowMMSAData.ExtractDataOfSelectedItemOnly = False
        InitializeAdvfirewallMonitorShowMMSAData.IsEndOfBranch = True
        InitializeAdvfirewallMonitorShowMMSAData.CurrentlySelectedItemIndex = -1
        Dim tmpData As New MyCommandItem
        Dim icount As Integer = -1
        ' scount starts at 5 here, one higher than in the other leaf builders, so the list lands
        ' at position 6 and help at 7.
        Dim scount As Integer = 5

        tmpData = InitializeMyCommandItem()
        icount += 1 : scount += 1
        tmpData.Index = icount
        tmpData.DisplayName = "Source and Destination IPs"
        tmpData.InputControlType = InputControlTypeEnum.ComboBox
        ReDim tmpData.ComboBoxItems.Item(0)
        tmpData.ComboBoxItems.Count = 1
        IncrementComboIndex(True, True)
        tmpData.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "All"
        tmpData.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "all"
        ' AutoQuote is set on this address choice but not on the similar one in the delete
        ' builder.
        tmpData.AutoQuote = True
        tmpData.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpData.SyntaxPosition = scount
        ReDim Preserve InitializeAdvfirewallMonitorShowMMSAData.Item(icount)
        InitializeAdvfirewallMonitorShowMMSAData.Item(icount) = tmpData


        Dim TMPHELPITEM As New MyCommandItem
        icount += 1 : scount += 1
        TMPHELPITEM.Index = icount
        TMPHELPITEM.DisplayName = "Help"
        TMPHELPITEM.Switch = "?"
        TMPHELPITEM.ExecuteOnDBLClick = True
        TMPHELPITEM.PermanentBgColor = globalHelpItemBackgroundColoR_
        TMPHELPITEM.IsHelpItem = True
        TMPHELPITEM.SyntaxPosition = scount
        ReDim Preserve InitializeAdvfirewallMonitorShowMMSAData.Item(icount)
        InitializeAdvfirewallMonitorShowMMSAData.Item(icount) = TMPHELPITEM

        ' Count = 1 + 1 = 2.
        InitializeAdvfirewallMonitorShowMMSAData.Count = icount + 1
    End Function
End Module
