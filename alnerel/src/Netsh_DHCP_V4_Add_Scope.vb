''' <summary>
''' Builds the leaf option list for adding a DHCP v4 scope. It holds an optional target server, the
''' required address, subnet mask and name, an optional comment, and a trailing Help entry. Each
''' option item starts from Functions.InitializeMyCommandItem, is filled in, and is appended by
''' growing the array one slot with ReDim Preserve. A running SyntaxPosition is raised before every
''' item, so the scope fields land at consecutive positions while the target server keeps a fixed
''' earlier one.
''' </summary>
Module Netsh_DHCP_V4_Add_Scope
    Public Function InitializeNetshDHCPV4AddScopeData() As MyCommandItemCollection
        Dim ScopeCollection As New MyCommandItemCollection
        ScopeCollection.ExtractDataOfSelectedItemOnly = False
        ' Marked as the end of a branch, unlike the add menu that points to this collection.
        ScopeCollection.IsEndOfBranch = True
        ScopeCollection.CurrentlySelectedItemIndex = -1
        Dim Item As New MyCommandItem
        Dim i As Int32 = -1
        ' Starts at 6 and is raised before each item, so address gets 8, subnet mask 9, name 10,
        ' comment 11 and Help 12. The 7 reached at the target server is not used.
        Dim SyntaxPosition% = 6
        'TARGET DHCP SERVER
        Item = Functions.InitializeMyCommandItem
        i += 1
        SyntaxPosition += 1
        With Item
            .Index = i
            .DisplayName = "target server"
            ' The same group index 9 is set on the target server item in every collection of this
            ' kind here.
            .SharedValuesGroupIndex = 9
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Target server overrides the running counter with the fixed position 4, ahead of the
            ' scope fields, yet still consumes one increment.
            .SyntaxPosition = 4
        End With
        ' ReDim Preserve grows the array to i + 1 slots and keeps the earlier items, so slot i
        ' exists before the assignment.
        ReDim Preserve ScopeCollection.Item(i)
        ScopeCollection.Item(i) = Item

        'ADDRESS
        Item = Functions.InitializeMyCommandItem
        i += 1
        SyntaxPosition += 1
        With Item
            .Index = i
            .DisplayName = "address"
            .InputControlType = InputControlTypeEnum.TextBox
            ' Address, subnet mask and name are the required fields; target server and comment
            ' leave IsRequired unset.
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SyntaxPosition
        End With
        ReDim Preserve ScopeCollection.Item(i)
        ScopeCollection.Item(i) = Item

        'SUBNET MASK
        Item = Functions.InitializeMyCommandItem
        i += 1
        SyntaxPosition += 1
        With Item
            .Index = i
            .DisplayName = "subnet mask"
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SyntaxPosition
        End With
        ReDim Preserve ScopeCollection.Item(i)
        ScopeCollection.Item(i) = Item

        'NAME
        Item = Functions.InitializeMyCommandItem
        i += 1
        SyntaxPosition += 1
        With Item
            .Index = i
            .DisplayName = "name"
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SyntaxPosition
        End With
        ReDim Preserve ScopeCollection.Item(i)
        ScopeCollection.Item(i) = Item

        'COMMENT
        Item = Functions.InitializeMyCommandItem
        i += 1
        SyntaxPosition += 1
        With Item
            .Index = i
            .DisplayName = "comment"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SyntaxPosition
        End With
        ReDim Preserve ScopeCollection.Item(i)
        ScopeCollection.Item(i) = Item

        'HELP ALWAYS MUST BE LAST ITEM OFF LOADER
        Dim HelpItem As New MyCommandItem
        i += 1
        SyntaxPosition += 1
        With HelpItem
            .Index = i
            .DisplayName = "Help"
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = SyntaxPosition
        End With
        ReDim Preserve ScopeCollection.Item(i)
        ScopeCollection.Item(i) = HelpItem

        ' Count is i + 1 because i holds the last zero-based slot: six items give Count 6.
        ScopeCollection.Count = i + 1
        'NOTE THIS MAY BE THE LAST COMMAND;SO DON'T RETURN THE NUMBER OF
        ' REQUIRED OPTIONS
        Return ScopeCollection
    End Function
End Module
