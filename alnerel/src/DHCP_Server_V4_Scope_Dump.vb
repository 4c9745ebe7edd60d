''' <summary>
''' Builds the list of input items for this scope command: a target server box, a required target
''' scope box and a Help item, in that order. Each item is appended at the next array slot, and
''' Count is set from the last index only after all are added, so Item(0) to Item(Count - 1) are
''' filled. CurrentlySelectedItemIndex starts at -1, which lies outside those subscripts.
''' </summary>
Module DHCP_Server_V4_Scope_Dump
    Public Function InitializeNetshDHCPServerV4ScopeDumpData() As MyCommandItemCollection

        Dim citems As MyCommandItemCollection
        citems = New MyCommandItemCollection()
        citems.ExtractDataOfSelectedItemOnly = False
        citems.IsEndOfBranch = True
        citems.CurrentlySelectedItemIndex = -1

        Dim ci1 As New MyCommandItem()
        Dim index As Integer = -1
        ' counts starts at 7 and rises by one per item, and items after the two targets take their
        ' SyntaxPosition from it, so Help here ends at 10.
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
        ' ReDim Preserve grows the array to index + 1 slots while keeping earlier items, so index
        ' must be advanced before each add.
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
