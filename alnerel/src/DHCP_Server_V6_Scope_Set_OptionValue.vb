Option Strict Off
Option Explicit On
Module DHCP_Server_V6_Scope_Set_OptionValue
    Function InitializeNetshDHCPServerV6ScopeSetOptionValueData() As MyCommandItemCollection
        Dim scs As New MyCommandItemCollection
        With scs
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim mci As New MyCommandItem
            Dim cii As Integer = -1
            ' sIndex rises once per item, including the server and scope items that ignore it, so
            ' the computed positions are option code 10, data type 11, user 12, vendor 13, force
            ' flag 14, option value 15 and help 16.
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
            ' Fixed at 4 instead of sIndex, so the server slot sits ahead of every computed
            ' position.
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
            ' Fixed at 7; unlike the server item this one is required.
            mci.SyntaxPosition = 7
            ReDim Preserve .Item(cii)
            .Item(cii) = mci


            '*********************************************************************
            mci = InitializeMyCommandItem()
            cii += 1
            sIndex += 1
            mci.Index = cii
            mci.DisplayName = "option code"
            mci.InputControlType = InputControlTypeEnum.TextBox
            ' Required and has no Switch, so only its value occupies position 10.
            mci.IsRequired = True
            mci.AutoQuote = True
            mci.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            mci.SyntaxPosition = sIndex
            ReDim Preserve .Item(cii)
            .Item(cii) = mci


            '*********************************************************************
            ' data type
            mci = InitializeMyCommandItem()
            cii += 1
            sIndex += 1
            mci.Index = cii
            mci.DisplayName = "data type"
            mci.InputControlType = InputControlTypeEnum.TextAndComboBox
            mci.IsRequired = True
            mci.AutoQuote = True
            ' The call with (True, True) comes before the six entries are added, and each
            ' no-argument call supplies the index passed with one entry; each label is paired with
            ' a lowercase value, e.g. "IP Address" with "ipaddress".
            IncrementComboIndex(True, True)
            SetComboBoxData(mci.ComboBoxItems, "Byte", "byte", IncrementComboIndex())
            SetComboBoxData(mci.ComboBoxItems, "Word", "word", IncrementComboIndex())
            SetComboBoxData(mci.ComboBoxItems, "DWord", "dword", IncrementComboIndex())
            SetComboBoxData(mci.ComboBoxItems, "String", "string", IncrementComboIndex())
            SetComboBoxData(mci.ComboBoxItems, "IP Address", "ipaddress", IncrementComboIndex())
            SetComboBoxData(mci.ComboBoxItems, "IPv6 Address", "ipv6address", IncrementComboIndex())
            mci.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            mci.SyntaxPosition = sIndex
            ReDim Preserve .Item(cii)
            .Item(cii) = mci


            '*********************************************************************
            mci = InitializeMyCommandItem()
            cii += 1
            sIndex += 1
            mci.Index = cii
            mci.DisplayName = "user class name"
            ' Optional, with a "user=" switch and the concatenate flag set; the vendor item below
            ' follows the same pattern with "vendor=".
            mci.Switch = "user="
            mci.InputControlType = InputControlTypeEnum.TextBox
            mci.AutoQuote = True
            mci.ConcatenateTextValueToPrevText = True
            mci.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            mci.SyntaxPosition = sIndex
            ReDim Preserve .Item(cii)
            .Item(cii) = mci


            '*********************************************************************
            mci = InitializeMyCommandItem()
            cii += 1
            sIndex += 1
            mci.Index = cii
            mci.DisplayName = "vendor class name"
            mci.Switch = "vendor="
            mci.InputControlType = InputControlTypeEnum.TextBox
            mci.AutoQuote = True
            mci.ConcatenateTextValueToPrevText = True
            mci.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            mci.SyntaxPosition = sIndex
            ReDim Preserve .Item(cii)
            .Item(cii) = mci


            '*********************************************************************
            mci = InitializeMyCommandItem()
            cii += 1
            sIndex += 1
            mci.Index = cii
            mci.DisplayName = "force flag"
            mci.InputControlType = InputControlTypeEnum.TextAndComboBox
            mci.AutoQuote = True
            ' Optional two-entry list, filled after the same (True, True) call as the data-type
            ' list.
            IncrementComboIndex(True, True)
            SetComboBoxData(mci.ComboBoxItems, "DHCP full force", "dhcpfullforce", IncrementComboIndex())
            SetComboBoxData(mci.ComboBoxItems, "DHCP no force", "dhcpnoforce", IncrementComboIndex())
            mci.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            mci.SyntaxPosition = sIndex
            ReDim Preserve .Item(cii)
            .Item(cii) = mci

            '*********************************************************************
            mci = InitializeMyCommandItem()
            cii += 1
            sIndex += 1
            mci.Index = cii
            mci.DisplayName = "option value"
            mci.InputControlType = InputControlTypeEnum.TextBox
            ' Required, and the last parameter before Help at position 15.
            mci.IsRequired = True
            mci.AutoQuote = True
            mci.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            mci.SyntaxPosition = sIndex
            ReDim Preserve .Item(cii)
            .Item(cii) = mci
            '*********************************************************************
            Dim hitm As New MyCommandItem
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
            ' Count must match the Item array length: nine items leave cii at 8, so Count is 9.
            .Count = cii + 1
        End With
        Return scs
    End Function
End Module
