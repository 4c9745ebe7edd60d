''' <summary>
''' Builds the input items for renaming a scope: target server, required target scope, a required
''' new name box and Help, at subscripts 0 to 3. Each item is created, numbered with the advanced
''' index, and stored after ReDim Preserve widens the array by one, so the array length matches
''' index + 1 after every add. Count is taken from index after Help is added.
''' </summary>
Module DHCP_Server_V4_Scope_Set_Name
    Public Function InitializeNetshDHCPServerV4ScopeSetNameData() As MyCommandItemCollection

        Dim citems As MyCommandItemCollection
        citems = New MyCommandItemCollection()
        citems.ExtractDataOfSelectedItemOnly = False
        citems.IsEndOfBranch = True
        citems.CurrentlySelectedItemIndex = -1

        Dim ci1 As New MyCommandItem()
        Dim index As Integer = -1
        ' counts reaches 10 at the new name box and 11 at Help, and those are the values they use
        ' as SyntaxPosition.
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

        ' command item 3 level 1 "new name" 
        ci1 = InitializeMyCommandItem()
        index += 1
        counts += 1
        ci1.Index = index
        ' Unlike the two targets, this item sets no SharedValuesGroupIndex, so it keeps whatever
        ' InitializeMyCommandItem gives it.
        ci1.DisplayName = "new name"
        ci1.InputControlType = InputControlTypeEnum.TextBox
        ci1.IsRequired = True
        ci1.AutoQuote = True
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

        ' Count is 4 here and stays in step with the array as long as each new item advances index
        ' before its ReDim.
        citems.Count = index + 1

        Return citems
    End Function
End Module
