''' <summary>
''' Builds the field list for the DHCPv4 add filter exemption command: an optional target server, a
''' required hardware type text field and a Help item, giving Count 3. Each field is appended at the
''' next index k after the array grows by one. The collection is flagged as the end of its branch.
''' </summary>
Module Netsh_DHCP_V4_Add_FilterExemption

    Function InitializeNetshDHCPV4AddFilterExemptionData() As MyCommandItemCollection
        InitializeNetshDHCPV4AddFilterExemptionData = New MyCommandItemCollection

        With InitializeNetshDHCPV4AddFilterExemptionData

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True

            .CurrentlySelectedItemIndex = -1

            Dim tItem As New MyCommandItem

            Dim k As Integer = -1

            ' Starts at 6 and rises before each field. Target server's step to 7 is replaced by
            ' its fixed position 4, so hardware type gets 8 and Help gets 9.
            Dim SynPos As Integer = 6

            tItem = InitializeMyCommandItem()
            k = k + 1: SynPos = SynPos + 1

            tItem.Index = k
            tItem.DisplayName = "target server"
            ' Shares group 9 with the target-server fields of the other DHCPv4 add builders.
            tItem.SharedValuesGroupIndex = 9
            tItem.InputControlType = InputControlTypeEnum.TextBox
            tItem.AutoQuote = True
            tItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tItem.SyntaxPosition = 4

            ReDim Preserve .Item(k)
            .Item(k) = tItem

            tItem = InitializeMyCommandItem()
            k = k + 1: SynPos = SynPos + 1

            tItem.Index = k
            tItem.DisplayName = "hardware type"
            tItem.InputControlType = InputControlTypeEnum.TextBox
            tItem.IsRequired = True
            tItem.AutoQuote = True
            tItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tItem.SyntaxPosition = SynPos

            ReDim Preserve .Item(k)
            .Item(k) = tItem

            Dim tItem2 As New MyCommandItem
            ' Help is built with New rather than InitializeMyCommandItem, runs on double-click,
            ' and takes the last index, 2.
            tItem2 = New MyCommandItem
            k = k + 1: SynPos = SynPos + 1
            tItem2.Index = k
            tItem2.DisplayName = "Help"
            tItem2.Switch = "?"
            tItem2.ExecuteOnDBLClick = True
            tItem2.PermanentBgColor = globalHelpItemBackgroundColoR_
            tItem2.IsHelpItem = True
            tItem2.SyntaxPosition = SynPos

            ReDim Preserve .Item(k)
            .Item(k) = tItem2

            .Count = k + 1
        End With
    End Function
End Module
