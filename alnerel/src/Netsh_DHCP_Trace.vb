''' <summary>
''' Builds the argument list for a DHCP trace command: one required field that takes Enable or
''' Disable, then a Help item. The collection is flagged as the end of its branch, and neither item
''' sets a sub-command collection. Syntax positions run on from a start of 3, so the switch takes 4,
''' Help takes 5, and Count ends at 2.
''' </summary>
Module Netsh_DHCP_Trace
    Public Function InitializeNetshDHCPTraceData() As MyCommandItemCollection
        InitializeNetshDHCPTraceData = New MyCommandItemCollection

        With InitializeNetshDHCPTraceData

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True

            .CurrentlySelectedItemIndex = -1

            Dim tItem As New MyCommandItem

            Dim k As Integer = -1

            Dim SynPos As Integer = 3

            tItem = InitializeMyCommandItem()
            k = k + 1: SynPos = SynPos + 1

            tItem.Index = k
            tItem.DisplayName = "Enable/Disable"
            tItem.InputControlType = InputControlTypeEnum.TextAndComboBox
            tItem.IsRequired = True

            Dim iText As String
            ' Two combo slots, 0 and 1, are made before filling and Count is set to match, so
            ' every index that IncrementComboIndex returns here has to stay in that range.
            ReDim tItem.ComboBoxItems.Item(1)
            tItem.ComboBoxItems.Count = 2
            ' This call, with a leading True, comes before any entry is written and ahead of the
            ' four index requests below.
            Call alnerel.IncrementComboIndex(True, True)
            iText = "Enable"
            tItem.ComboBoxItems.Item(alnerel.IncrementComboIndex(False, True)).DisplayName = iText
            tItem.ComboBoxItems.Item(alnerel.IncrementComboIndex(False, True)).Switch = "enable"
            iText = "Disable"
            tItem.ComboBoxItems.Item(alnerel.IncrementComboIndex(False, True)).DisplayName = iText
            tItem.ComboBoxItems.Item(alnerel.IncrementComboIndex(False, True)).Switch = "disable"
            tItem.PermanentBgColor = alnerel.globalItemGroup_1_BackgroundColoR_
            tItem.SyntaxPosition = SynPos

            ReDim Preserve .Item(k)
            .Item(k) = tItem

            Dim tItem2 As New MyCommandItem
            tItem2 = New MyCommandItem
            k = k + 1: SynPos = SynPos + 1
            tItem2.Index = k
            tItem2.DisplayName = "Help"
            tItem2.Switch = "?"
            tItem2.ExecuteOnDBLClick = True
            tItem2.PermanentBgColor = alnerel.globalHelpItemBackgroundColoR_
            tItem2.IsHelpItem = True
            tItem2.SyntaxPosition = SynPos

            ReDim Preserve .Item(k)
            .Item(k) = tItem2

            .Count = k + 1
        End With
    End Function
End Module
