''' <summary>
''' Builds the input-field list for deleting an option value held on a reservation in an IPv6 scope:
''' optional target server, required target scope, reserved IP and option code, optional vendor= and
''' user= class names, and a closing Help entry with switch ?. Each block appends one field to the
''' returned collection's Item array, with Index tracking the slot, and Count is set from the last
''' index. Block order matters twice over: it fixes the slots, and through the shared counter it
''' fixes the syntax position of every field after the scope.
''' </summary>
Module DHCP_Server_V6_Scope_Delete_ReservedOV

    Public Function InitializeNetshDHCPServerV6ScopeDeleteReservedOVData() As MyCommandItemCollection

        InitializeNetshDHCPServerV6ScopeDeleteReservedOVData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshDHCPServerV6ScopeDeleteReservedOVData.IsEndOfBranch = True
        ' -1 lies below slot 0, so the collection starts with no field selected.
        InitializeNetshDHCPServerV6ScopeDeleteReservedOVData.CurrentlySelectedItemIndex = -1

        Dim Item As New MyCommandItem

        ' ItemIndex starts one below the first slot because each block increments before use.
        Dim ItemIndex As Integer = -1
        ' With LastSyntaxIndex = 7 the reserved IP gets 10, option code 11, vendor 12, user 13
        ' and help 14.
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
        ' Fixed at 4 regardless of the counter, which already stands at LastSyntaxIndex + 1 at
        ' this point.
        Item.SyntaxPosition = 4

        ReDim Preserve InitializeNetshDHCPServerV6ScopeDeleteReservedOVData.Item(ItemIndex)
        InitializeNetshDHCPServerV6ScopeDeleteReservedOVData.Item(ItemIndex) = Item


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
        ' LastSyntaxIndex is used directly here; the counter value this block uses up goes to no
        ' field.
        Item.SyntaxPosition = LastSyntaxIndex

        ReDim Preserve InitializeNetshDHCPServerV6ScopeDeleteReservedOVData.Item(ItemIndex)
        InitializeNetshDHCPServerV6ScopeDeleteReservedOVData.Item(ItemIndex) = Item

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

        ReDim Preserve InitializeNetshDHCPServerV6ScopeDeleteReservedOVData.Item(ItemIndex)
        InitializeNetshDHCPServerV6ScopeDeleteReservedOVData.Item(ItemIndex) = Item


        '//---FOURTH ITEM

        Item = InitializeMyCommandItem()

        ItemIndex = ItemIndex + 1
        ItemSyntaxPos = ItemSyntaxPos + 1
        Item.Index = ItemIndex
        Item.DisplayName = "option code"
        Item.InputControlType = InputControlTypeEnum.TextBox
        ' Both reserved IP and option code are required; the class-name fields below leave
        ' IsRequired unset.
        Item.IsRequired = True
        Item.AutoQuote = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = ItemSyntaxPos

        ReDim Preserve InitializeNetshDHCPServerV6ScopeDeleteReservedOVData.Item(ItemIndex)
        InitializeNetshDHCPServerV6ScopeDeleteReservedOVData.Item(ItemIndex) = Item


        '//---FIFTH ITEM

        Item = InitializeMyCommandItem()

        ItemIndex = ItemIndex + 1
        ItemSyntaxPos = ItemSyntaxPos + 1
        Item.Index = ItemIndex
        Item.DisplayName = "vendor class name"
        ' vendor= is placed before user=, so swapping these two blocks would swap their syntax
        ' positions as well as their slots.
        Item.Switch = "vendor="
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.AutoQuote = True
        Item.ConcatenateTextValueToPrevText = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = ItemSyntaxPos

        ReDim Preserve InitializeNetshDHCPServerV6ScopeDeleteReservedOVData.Item(ItemIndex)
        InitializeNetshDHCPServerV6ScopeDeleteReservedOVData.Item(ItemIndex) = Item


        '//---Sixth ITEM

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

        ReDim Preserve InitializeNetshDHCPServerV6ScopeDeleteReservedOVData.Item(ItemIndex)
        InitializeNetshDHCPServerV6ScopeDeleteReservedOVData.Item(ItemIndex) = Item


        '//------------- help item

        Dim HelpItem As New MyCommandItem

        ' The help block advances the counter like any other field but starts from New rather than
        ' InitializeMyCommandItem, so it holds only the values set here.
        ItemIndex = ItemIndex + 1
        ItemSyntaxPos = ItemSyntaxPos + 1
        HelpItem.Index = ItemIndex
        HelpItem.DisplayName = "Help"
        HelpItem.Switch = "?"
        HelpItem.ExecuteOnDBLClick = True
        HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpItem.IsHelpItem = True
        HelpItem.SyntaxPosition = ItemSyntaxPos

        ReDim Preserve InitializeNetshDHCPServerV6ScopeDeleteReservedOVData.Item(ItemIndex)
        ' Seven fields are stored, so ItemIndex ends at 6 and the Count set next is 7.
        InitializeNetshDHCPServerV6ScopeDeleteReservedOVData.Item(ItemIndex) = HelpItem

        'increment count
        InitializeNetshDHCPServerV6ScopeDeleteReservedOVData.Count = ItemIndex + 1

    End Function

End Module
