''' <summary>
''' Builds the input-field list for deleting an option value from an IPv6 scope: target server,
''' target scope, option code, optional user= and vendor= class names, and a closing Help entry
''' whose switch is ?. The single function fills its own return variable and appends each field to
''' the Item array in the order the blocks run, so a field's Index always equals its array slot.
''' Syntax positions come from two sources: the server and scope use fixed values (4 and
''' LastSyntaxIndex), and every later field takes the next value of a counter seeded from
''' LastSyntaxIndex.
''' </summary>
Module DHCP_Server_V6_Scope_Delete_OptionValue


    Public Function InitializeNetshDHCPServerV6ScopeDeleteOptionValueData() As MyCommandItemCollection

        ' The function name doubles as the return variable, so these header values go straight to
        ' the caller; CurrentlySelectedItemIndex = -1 lies below the first slot, 0, so no field
        ' starts out selected.
        InitializeNetshDHCPServerV6ScopeDeleteOptionValueData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshDHCPServerV6ScopeDeleteOptionValueData.IsEndOfBranch = True
        InitializeNetshDHCPServerV6ScopeDeleteOptionValueData.CurrentlySelectedItemIndex = -1

        Dim Item As New MyCommandItem

        ' Starting at -1 lets the increment at the top of each block give the first field slot 0
        ' and keeps ItemIndex equal to the slot just filled.
        Dim ItemIndex As Integer = -1
        ' Bumped once per field, even for fields that ignore it, so the first field that uses it
        ' gets LastSyntaxIndex + 3. With LastSyntaxIndex = 7, option code gets 10, user 11,
        ' vendor 12 and help 13.
        Dim ItemSyntaxPos As Integer = LastSyntaxIndex

        '//---FIRST ITEM
        Item = InitializeMyCommandItem()

        ' Each block runs in the same order: bump both counters, fill the item, then resize and
        ' store; storing before the increment would overwrite the previous field.
        ItemIndex = ItemIndex + 1
        ItemSyntaxPos = ItemSyntaxPos + 1
        Item.Index = ItemIndex
        Item.DisplayName = "target server"
        Item.SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_SERVER
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.AutoQuote = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Position 4 is a constant rather than the counter, so the server argument keeps the same
        ' place whatever LastSyntaxIndex is.
        Item.SyntaxPosition = 4

        ReDim Preserve InitializeNetshDHCPServerV6ScopeDeleteOptionValueData.Item(ItemIndex)
        InitializeNetshDHCPServerV6ScopeDeleteOptionValueData.Item(ItemIndex) = Item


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
        ' The scope takes LastSyntaxIndex itself, not the counter, so the counter values used up
        ' by the server and scope blocks (8 and 9 when LastSyntaxIndex is 7) go to no field.
        Item.SyntaxPosition = LastSyntaxIndex

        ReDim Preserve InitializeNetshDHCPServerV6ScopeDeleteOptionValueData.Item(ItemIndex)
        InitializeNetshDHCPServerV6ScopeDeleteOptionValueData.Item(ItemIndex) = Item

        '//---THIRD ITEM

        Item = InitializeMyCommandItem()

        ItemIndex = ItemIndex + 1
        ItemSyntaxPos = ItemSyntaxPos + 1
        Item.Index = ItemIndex
        Item.DisplayName = "option code"
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.IsRequired = True
        Item.AutoQuote = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = ItemSyntaxPos

        ReDim Preserve InitializeNetshDHCPServerV6ScopeDeleteOptionValueData.Item(ItemIndex)
        InitializeNetshDHCPServerV6ScopeDeleteOptionValueData.Item(ItemIndex) = Item


        '//---FOURTH ITEM

        Item = InitializeMyCommandItem()

        ItemIndex = ItemIndex + 1
        ItemSyntaxPos = ItemSyntaxPos + 1
        Item.Index = ItemIndex
        Item.DisplayName = "user class name"
        Item.Switch = "user="
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.AutoQuote = True
        Item.ConcatenateTextValueToPrevText = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = ItemSyntaxPos

        ReDim Preserve InitializeNetshDHCPServerV6ScopeDeleteOptionValueData.Item(ItemIndex)
        InitializeNetshDHCPServerV6ScopeDeleteOptionValueData.Item(ItemIndex) = Item


        '//---FIFTH ITEM

        Item = InitializeMyCommandItem()

        ItemIndex = ItemIndex + 1
        ItemSyntaxPos = ItemSyntaxPos + 1
        Item.Index = ItemIndex
        Item.DisplayName = "vendor class name"
        Item.Switch = "vendor="
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.AutoQuote = True
        Item.ConcatenateTextValueToPrevText = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = ItemSyntaxPos

        ReDim Preserve InitializeNetshDHCPServerV6ScopeDeleteOptionValueData.Item(ItemIndex)
        InitializeNetshDHCPServerV6ScopeDeleteOptionValueData.Item(ItemIndex) = Item

        '//------------- help item

        Dim HelpItem As New MyCommandItem

        ItemIndex = ItemIndex + 1
        ItemSyntaxPos = ItemSyntaxPos + 1
        ' The help entry is made with New instead of InitializeMyCommandItem, so it holds only the
        ' values set here; it is appended after all other fields.
        HelpItem.Index = ItemIndex
        HelpItem.DisplayName = "Help"
        HelpItem.Switch = "?"
        HelpItem.ExecuteOnDBLClick = True
        HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpItem.IsHelpItem = True
        HelpItem.SyntaxPosition = ItemSyntaxPos

        ReDim Preserve InitializeNetshDHCPServerV6ScopeDeleteOptionValueData.Item(ItemIndex)
        ' After this store ItemIndex is 5 (server 0 through help 5), so the Count set next is 6,
        ' the length of the Item array.
        InitializeNetshDHCPServerV6ScopeDeleteOptionValueData.Item(ItemIndex) = HelpItem

        'increment count
        InitializeNetshDHCPServerV6ScopeDeleteOptionValueData.Count = ItemIndex + 1

    End Function

End Module
