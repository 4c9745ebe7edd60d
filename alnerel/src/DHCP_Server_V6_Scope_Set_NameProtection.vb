' Builds the MyCommandItemCollection for the scope name-protection command: target server, target
' scope, an Enable/Disable choice and a Help entry. Each item is filled in, given the next index
' from cii and a syntax position, then appended by growing the Item array by one slot. Count is
' set from cii only after the last append.
Option Strict Off
Option Explicit On
Module DHCP_Server_V6_Scope_Set_NameProtection
    Function InitializeNetshDHCPServerV6ScopeSetNameProtectionData() As MyCommandItemCollection
        Dim scs As New MyCommandItemCollection
        With scs
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim mci As New MyCommandItem
            Dim cii As Integer = -1
            ' sIndex rises once per item, including the two items that ignore it, so the first
            ' computed position is 10 (7 plus three increments).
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
            ' Fixed at 4, and target scope below is fixed at 7, so both come before the computed
            ' positions 10 and 11.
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
            mci = InitializeMyCommandItem()
            cii += 1
            sIndex += 1
            mci.Index = cii
            mci.DisplayName = "Enable"
            mci.Switch = "enable="
            mci.InputControlType = InputControlTypeEnum.TextAndComboBox
            mci.IsRequired = True
            mci.AutoQuote = True
            ' The call with (True, True) comes before this list is filled, and each no-argument
            ' call supplies the index passed with one entry; "Enable" is paired with "1" and
            ' "Disable" with "0".
            IncrementComboIndex(True, True)
            SetComboBoxData(mci.ComboBoxItems, "Enable", "1", IncrementComboIndex())
            SetComboBoxData(mci.ComboBoxItems, "Disable", "0", IncrementComboIndex())
            mci.ConcatenateTextValueToPrevText = True
            mci.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            mci.SyntaxPosition = sIndex
            ReDim Preserve .Item(cii)
            .Item(cii) = mci
            '*********************************************************************
            Dim hitm As New MyCommandItem
            ' Created with New rather than InitializeMyCommandItem and appended last, so it takes
            ' index 3 and SyntaxPosition 11.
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
            ' Count must match the Item array length: cii is 3 after the help item, giving 4.
            .Count = cii + 1
        End With
        Return scs
    End Function
End Module
