Option Strict Off
Option Explicit On
Module DHCP_Server_V6_Scope_Show_Clients
    Function InitializeNetshDHCPServerV6ScopeShowClientsData() As MyCommandItemCollection
        Dim scs As New MyCommandItemCollection
        With scs
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim mci As New MyCommandItem
            Dim cii As Integer = -1
            ' sIndex rises once per item, including the two fixed-position items, so level of
            ' detail gets 10 and Help gets 11.
            Dim sIndex As Integer = 7


            mci = InitializeMyCommandItem()
            cii += 1
            sIndex += 1
            mci.Index = cii
            mci.DisplayName = "target server"
            mci.SharedValuesGroupIndex = 9
            mci.InputControlType = InputControlTypeEnum.TextBox
            mci.AutoQuote = True
            mci.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Fixed at 4, and the scope item is fixed at 7, both ahead of the computed positions.
            mci.SyntaxPosition = 4
            ReDim Preserve .Item(cii)
            .Item(cii) = mci


            '*********************************************************************
            mci = InitializeMyCommandItem()
            cii += 1
            sIndex += 1
            mci.Index = cii
            mci.DisplayName = "target scope"
            mci.SharedValuesGroupIndex = 79
            mci.InputControlType = InputControlTypeEnum.TextBox
            mci.IsRequired = True
            mci.AutoQuote = True
            mci.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            mci.SyntaxPosition = 7
            ReDim Preserve .Item(cii)
            .Item(cii) = mci


            '*********************************************************************
            'C:\>netsh dhcp server \\10.0.0.219 show scope 10.0.0.0 0 clients
            mci = InitializeMyCommandItem()
            cii += 1
            sIndex += 1
            mci.Index = cii
            mci.DisplayName = "level of detail"
            mci.InputControlType = InputControlTypeEnum.TextAndComboBox
            ' Not required, so leaving it empty still yields a complete item list.
            mci.AutoQuote = True
            ' The call with (True, True) comes before the entries are added, and each no-argument
            ' call supplies the index passed with one entry; the full listing is paired with "1"
            ' and the shorter field list with "0".
            IncrementComboIndex(True, True)
            SetComboBoxData(mci.ComboBoxItems, "Show all information", "1", IncrementComboIndex())
            SetComboBoxData(mci.ComboBoxItems, "Show IP, subnet mask, unique ID, lease expiration, and client type", "0", IncrementComboIndex())
            mci.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            mci.SyntaxPosition = sIndex
            ReDim Preserve .Item(cii)
            .Item(cii) = mci
            '*********************************************************************
            Dim hitm As New MyCommandItem
            ' Created with New rather than InitializeMyCommandItem and appended last at index 3.
            With hitm
                cii += 1
                sIndex += 1
                .Index = cii
                .DisplayName = "Help"
                .Switch = "?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = sIndex
                ReDim Preserve scs.Item(cii)
                scs.Item(cii) = hitm
            End With
            ' cii ends at 3, so Count is 4, matching the Item array length.
            .Count = cii + 1
        End With
        Return scs
    End Function
End Module
