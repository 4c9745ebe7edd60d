''' <summary>
''' Builds the input-field list for deleting a reserved IPv6 address from a scope: optional target
''' server, required target scope, required reserved IP, and a closing Help entry with switch ?.
''' Fields are appended to the returned collection's Item array in block order, each taking an Index
''' equal to its slot, and Count is set from the final index.
''' </summary>
Module DHCP_Server_V6_Scope_Delete_ReservedIP

    Public Function InitializeNetshDHCPServerV6ScopeDeleteReservedIPData() As MyCommandItemCollection

        InitializeNetshDHCPServerV6ScopeDeleteReservedIPData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshDHCPServerV6ScopeDeleteReservedIPData.IsEndOfBranch = True
        InitializeNetshDHCPServerV6ScopeDeleteReservedIPData.CurrentlySelectedItemIndex = -1

        Dim Item As New MyCommandItem

        Dim ItemIndex As Integer = -1
        ' The server and scope steps also bump the counter, so with LastSyntaxIndex = 7 the
        ' reserved IP gets 10 and help gets 11.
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
        ' The server field leaves IsRequired unset, unlike scope and reserved IP, and its position
        ' 4 does not move with LastSyntaxIndex.
        Item.SyntaxPosition = 4

        ' ReDim Preserve grows the array to ItemIndex + 1 slots and keeps earlier entries; on this
        ' first pass it creates the array.
        ReDim Preserve InitializeNetshDHCPServerV6ScopeDeleteReservedIPData.Item(ItemIndex)
        InitializeNetshDHCPServerV6ScopeDeleteReservedIPData.Item(ItemIndex) = Item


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
        ' Placing the scope at LastSyntaxIndex puts it below every counter-based position, since
        ' the counter already stands at LastSyntaxIndex + 2 here.
        Item.SyntaxPosition = LastSyntaxIndex

        ReDim Preserve InitializeNetshDHCPServerV6ScopeDeleteReservedIPData.Item(ItemIndex)
        InitializeNetshDHCPServerV6ScopeDeleteReservedIPData.Item(ItemIndex) = Item

        '//---THIRD ITEM

        Item = InitializeMyCommandItem()

        ItemIndex = ItemIndex + 1
        ItemSyntaxPos = ItemSyntaxPos + 1
        Item.Index = ItemIndex
        Item.DisplayName = "reserved IP"
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.IsRequired = True
        Item.AutoQuote = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = ItemSyntaxPos

        ReDim Preserve InitializeNetshDHCPServerV6ScopeDeleteReservedIPData.Item(ItemIndex)
        InitializeNetshDHCPServerV6ScopeDeleteReservedIPData.Item(ItemIndex) = Item


        '//------------- help item

        Dim HelpItem As New MyCommandItem

        ' Help is made with New rather than InitializeMyCommandItem, so only the values set here
        ' apply.
        ItemIndex = ItemIndex + 1
        ItemSyntaxPos = ItemSyntaxPos + 1
        HelpItem.Index = ItemIndex
        HelpItem.DisplayName = "Help"
        HelpItem.Switch = "?"
        HelpItem.ExecuteOnDBLClick = True
        HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpItem.IsHelpItem = True
        HelpItem.SyntaxPosition = ItemSyntaxPos

        ReDim Preserve InitializeNetshDHCPServerV6ScopeDeleteReservedIPData.Item(ItemIndex)
        ' With four fields stored, ItemIndex ends at 3 and the Count set next is 4.
        InitializeNetshDHCPServerV6ScopeDeleteReservedIPData.Item(ItemIndex) = HelpItem

        'increment count
        InitializeNetshDHCPServerV6ScopeDeleteReservedIPData.Count = ItemIndex + 1

    End Function

End Module
