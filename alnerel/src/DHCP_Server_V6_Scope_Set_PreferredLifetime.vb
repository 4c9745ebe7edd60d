Option Strict Off
Option Explicit On
Module DHCP_Server_V6_Scope_Set_PreferredLifetime

    Function InitializeNetshDHCPServerV6ScopeSetPreferredLifetimeData() As MyCommandItemCollection
        Dim scs As New MyCommandItemCollection
        With scs
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim mci As New MyCommandItem
            Dim cii As Integer = -1
            ' sIndex rises once per item, including the two fixed-position items, so the lifetime
            ' value gets 10 and Help gets 11.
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
            mci = InitializeMyCommandItem()
            cii += 1
            sIndex += 1
            mci.Index = cii
            ' Plain required text box with no Switch or combo list, so any value typed is taken as
            ' entered.
            mci.DisplayName = "life time (seconds)"
            mci.InputControlType = InputControlTypeEnum.TextBox
            mci.IsRequired = True
            mci.AutoQuote = True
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
