''' <summary>
''' Builds the input-field list for dumping an IPv6 scope: optional target server, required target
''' scope and a Help entry with switch ?, appended in that order to the returned collection's Item
''' array.
''' </summary>
Module DHCP_Server_V6_Scope_Dump

    Public Function InitializeNetshDHCPServerV6ScopeDumpData() As MyCommandItemCollection

        InitializeNetshDHCPServerV6ScopeDumpData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshDHCPServerV6ScopeDumpData.IsEndOfBranch = True
        InitializeNetshDHCPServerV6ScopeDumpData.CurrentlySelectedItemIndex = -1

        Dim Item As New MyCommandItem

        Dim ItemIndex As Integer = -1
        ' With no argument fields between scope and help, the counter is bumped only three times,
        ' so help gets LastSyntaxIndex + 3, for example 10 when LastSyntaxIndex is 7.
        Dim ItemSyntaxPos As Integer = LastSyntaxIndex

        '//---FIRST ITEM
        Item = InitializeMyCommandItem()

        ItemIndex = ItemIndex + 1
        ItemSyntaxPos = ItemSyntaxPos + 1
        Item.Index = ItemIndex
        Item.DisplayName = "target server"
        Item.SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_SERVER
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.AutoQuote = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' The server position is the constant 4 and the scope uses LastSyntaxIndex, so neither
        ' depends on the counter.
        Item.SyntaxPosition = 4

        ' ReDim Preserve keeps the stored entries while growing the array to ItemIndex + 1 slots.
        ReDim Preserve InitializeNetshDHCPServerV6ScopeDumpData.Item(ItemIndex)
        InitializeNetshDHCPServerV6ScopeDumpData.Item(ItemIndex) = Item


        '//---SECOND ITEM

        Item = InitializeMyCommandItem()

        ItemIndex = ItemIndex + 1
        ItemSyntaxPos = ItemSyntaxPos + 1
        Item.Index = ItemIndex
        Item.DisplayName = "target scope"
        Item.SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_V6_SCOPE
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.IsRequired = True
        Item.AutoQuote = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = LastSyntaxIndex

        ReDim Preserve InitializeNetshDHCPServerV6ScopeDumpData.Item(ItemIndex)
        InitializeNetshDHCPServerV6ScopeDumpData.Item(ItemIndex) = Item

        '//------------- help item

        Dim HelpItem As New MyCommandItem

        ItemIndex = ItemIndex + 1
        ItemSyntaxPos = ItemSyntaxPos + 1
        HelpItem.Index = ItemIndex
        HelpItem.DisplayName = "Help"
        HelpItem.Switch = "?"
        HelpItem.ExecuteOnDBLClick = True
        HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpItem.IsHelpItem = True
        HelpItem.SyntaxPosition = ItemSyntaxPos

        ReDim Preserve InitializeNetshDHCPServerV6ScopeDumpData.Item(ItemIndex)
        ' ItemIndex ends at 2, so the Count set next is 3.
        InitializeNetshDHCPServerV6ScopeDumpData.Item(ItemIndex) = HelpItem

        'increment count
        InitializeNetshDHCPServerV6ScopeDumpData.Count = ItemIndex + 1

    End Function

End Module
