''' <summary>
''' Builds the input items for a scope command that takes a target server, a required target scope,
''' an optional fix check box and Help, stored at subscripts 0 to 3. Items are appended one by one,
''' each after index is advanced, and Count is set to 4 only after the last one. The two target
''' boxes use fixed SyntaxPositions 4 and 7 and shared value groups 9 and 77, while later items take
''' theirs from the running counts.
''' </summary>
Module DHCP_Server_V4_Scope_Initiate_Reconcile
    Public Function InitializeNetshDHCPServerV4ScopeInitiateReconcileData() As MyCommandItemCollection

        Dim citems As MyCommandItemCollection
        citems = New MyCommandItemCollection()
        citems.ExtractDataOfSelectedItemOnly = False
        citems.IsEndOfBranch = True
        citems.CurrentlySelectedItemIndex = -1

        Dim ci1 As New MyCommandItem()
        Dim index As Integer = -1
        ' 4 + 1 + 2 is 7; after two increments for the targets, the fix item gets 10 and Help gets
        ' 11, which keeps them after the targets' positions 4 and 7.
        Dim counts As Integer = 4 + 1 + 2

        ' command item 1 level 1 "target server" 
        ci1 = InitializeMyCommandItem()
        index += 1
        counts += 1
        ci1.Index = index
        ci1.DisplayName = "target server"
        ci1.SharedValuesGroupIndex = 9
        ci1.InputControlType = InputControlTypeEnum.TextBox
        ci1.AutoQuote = True
        ci1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ci1.SyntaxPosition = 4
        ReDim Preserve citems.Item(index)
        citems.Item(index) = ci1

        ' command item 2 level 1 "target scope" 
        ci1 = InitializeMyCommandItem()
        index += 1
        counts += 1
        ci1.Index = index
        ci1.DisplayName = "target scope"
        ci1.SharedValuesGroupIndex = 77
        ci1.InputControlType = InputControlTypeEnum.TextBox
        ci1.IsRequired = True
        ci1.AutoQuote = True
        ci1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ci1.SyntaxPosition = 7
        ReDim Preserve citems.Item(index)
        citems.Item(index) = ci1

        ' command item 3 level 1 "fix" 
        ci1 = InitializeMyCommandItem()
        index += 1
        counts += 1
        ci1.Index = index
        ci1.DisplayName = "fix"
        ci1.Switch = "fix"
        ci1.InputControlType = InputControlTypeEnum.CheckBox
        ci1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ci1.SyntaxPosition = counts
        ReDim Preserve citems.Item(index)
        citems.Item(index) = ci1

        ' command Help
        Dim sitem As MyCommandItem
        index += 1
        counts += 1
        sitem.Index = index
        sitem.DisplayName = "Help"
        sitem.Switch = "?"
        sitem.ExecuteOnDBLClick = True
        sitem.PermanentBgColor = globalHelpItemBackgroundColoR_
        sitem.IsHelpItem = True
        sitem.SyntaxPosition = counts
        ReDim Preserve citems.Item(index)
        citems.Item(index) = sitem

        citems.Count = index + 1

        Return citems
    End Function
End Module
