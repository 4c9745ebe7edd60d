''' <summary>
''' Builds the ordered list of command items for the command whose Help item uses the /help:mod
''' switch: eleven input items followed by one Help item, all appended to the returned
''' MyCommandItemCollection. Each input item starts from InitializeMyCommandItem, gets the next
''' array index (counted from 0) and the next syntax position (counted up from
''' globalNextSyntaxPosition_), and is stored by growing the Item array by one slot. The order of
''' the blocks therefore fixes both the display order and the syntax order. Combo box entries go
''' through IncrementComboIndex and SetComboBoxData, and Count is set last from the final index.
''' </summary>
Module Initialize_RepAdmin_Modify_Data
    Public Function InitializeRepAdminModifyData() As MyCommandItemCollection
        Dim q As Integer
        Dim p As Integer

        Dim MyItem As MyCommandItem

        ' These collection settings go on the function's own return variable before any item
        ' exists; CurrentlySelectedItemIndex of -1 lies below the first item index 0.
        InitializeRepAdminModifyData.ExtractDataOfSelectedItemOnly = False
        InitializeRepAdminModifyData.IsEndOfBranch = True
        InitializeRepAdminModifyData.CurrentlySelectedItemIndex = -1

        ' p is the Item index of the block being built and q its syntax position; both are
        ' advanced at the top of each block, so p starting at -1 gives the first item index 0 and
        ' q starting at globalNextSyntaxPosition_ (say N) gives it position N + 1.
        p = -1
        q = _
        globalNextSyntaxPosition_
        ' Every block keeps one order: fresh item, advance p and q, fill fields, ReDim Preserve
        ' Item to p, store at p. Without Preserve the earlier items would be wiped, and storing
        ' before the ReDim would write past the end of the array.
        MyItem = InitializeMyCommandItem()
        p += 1
        q += 1
        MyItem.Index = p
        ' Naming context, Destination DSA and Source GUID set no Switch and are all IsRequired, so
        ' each contributes only its typed, auto-quoted value, in this order.
        MyItem.DisplayName = "Naming context"
        MyItem.AutoQuote = True
        MyItem.IsRequired = True
        MyItem.InputControlType = InputControlTypeEnum.TextBox
        MyItem.PermanentBgColor = _
        globalItemGroup_4_BackgroundColoR_
        MyItem.SyntaxPosition = q
        ReDim Preserve InitializeRepAdminModifyData.Item( _
            p)
        InitializeRepAdminModifyData.Item(p) = _
        MyItem
        MyItem = InitializeMyCommandItem()
        p += 1
        q += 1
        MyItem.Index = p
        MyItem.DisplayName = "Destination DSA"
        MyItem.AutoQuote = True
        MyItem.IsRequired = True
        MyItem.InputControlType = InputControlTypeEnum.TextBox
        MyItem.PermanentBgColor = _
        globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = q
        ReDim Preserve InitializeRepAdminModifyData.Item( _
            p)
        InitializeRepAdminModifyData.Item(p) = _
        MyItem
        MyItem = InitializeMyCommandItem()
        p += 1
        q += 1
        MyItem.Index = p
        MyItem.DisplayName = "Source GUID"
        MyItem.AutoQuote = True
        MyItem.IsRequired = True
        MyItem.InputControlType = InputControlTypeEnum.TextBox
        MyItem.PermanentBgColor = _
        globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = q
        ReDim Preserve InitializeRepAdminModifyData.Item( _
            p)
        InitializeRepAdminModifyData.Item(p) = _
        MyItem
        MyItem = InitializeMyCommandItem()
        p += 1
        q += 1
        MyItem.Index = p
        MyItem.DisplayName = "Read-only partition"
        ' A CheckBox item with a bare switch and no value text, so it sets neither AutoQuote nor
        ' ConcatenateTextValueToPrevText.
        MyItem.Switch = "/readonly"
        MyItem.InputControlType = InputControlTypeEnum.CheckBox
        MyItem.PermanentBgColor = _
        globalItemGroup_4_BackgroundColoR_
        MyItem.SyntaxPosition = q
        ReDim Preserve InitializeRepAdminModifyData.Item( _
            p)
        InitializeRepAdminModifyData.Item(p) = _
        MyItem
        MyItem = InitializeMyCommandItem()
        p += 1
        q += 1
        MyItem.Index = p
        MyItem.DisplayName = "Source DSA address"
        MyItem.Switch = "/srcdsaaddr:"
        MyItem.AutoQuote = True
        ' The switch ends in a colon and ConcatenateTextValueToPrevText is set, the same pairing
        ' used below for /transportdn:, /homeserver:, /u: and /pw:.
        MyItem.ConcatenateTextValueToPrevText = True
        MyItem.InputControlType = InputControlTypeEnum.TextBox
        MyItem.PermanentBgColor = _
        globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = q
        ReDim Preserve InitializeRepAdminModifyData.Item( _
            p)
        InitializeRepAdminModifyData.Item(p) = _
        MyItem
        MyItem = InitializeMyCommandItem()
        p += 1
        q += 1
        MyItem.Index = p
        MyItem.DisplayName = "Transport DN"
        MyItem.Switch = "/transportdn:"
        MyItem.AutoQuote = True
        MyItem.ConcatenateTextValueToPrevText = True
        MyItem.InputControlType = InputControlTypeEnum.TextBox
        MyItem.PermanentBgColor = _
        globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = q
        ReDim Preserve InitializeRepAdminModifyData.Item( _
            p)
        InitializeRepAdminModifyData.Item(p) = _
        MyItem
        MyItem = InitializeMyCommandItem()
        p += 1
        q += 1
        MyItem.Index = p
        MyItem.DisplayName = "Nbr flag option"
        MyItem.InputControlType = InputControlTypeEnum.ComboBox
        MyItem.AutoQuote = True
        ' IncrementComboIndex(True, True) is called once before the first entry, then each
        ' SetComboBoxData takes IncrementComboIndex(False, False) as its last argument, so entries
        ' get their combo index in the order written: +nbrflagoption first, -nbrflagoption second.
        IncrementComboIndex(True, True)
        SetComboBoxData(MyItem.ComboBoxItems, "+nbr flag option", "+nbrflagoption", _
        IncrementComboIndex(False, False))
        SetComboBoxData(MyItem.ComboBoxItems, "-nbr flag option", "-nbrflagoption", _
        IncrementComboIndex(False, False))
        MyItem.ForceTextValueColorToSwitchColor = True
        MyItem.PermanentBgColor = _
        globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = q
        ReDim Preserve InitializeRepAdminModifyData.Item( _
            p)
        InitializeRepAdminModifyData.Item(p) = _
        MyItem
        MyItem = InitializeMyCommandItem()
        p += 1
        q += 1
        MyItem.Index = p
        MyItem.DisplayName = "Home server DNS name"
        MyItem.Switch = "/homeserver:"
        MyItem.InputControlType = InputControlTypeEnum.TextBox
        MyItem.ConcatenateTextValueToPrevText = True
        MyItem.PermanentBgColor = _
        globalItemGroup_1_BackgroundColoR_
        MyItem.SyntaxPosition = q
        ReDim Preserve InitializeRepAdminModifyData.Item( _
            p)
        InitializeRepAdminModifyData.Item(p) = _
        MyItem
        MyItem = InitializeMyCommandItem()
        p += 1
        q += 1
        MyItem.Index = p
        MyItem.DisplayName = "Domain\User"
        MyItem.Switch = "/u:"
        MyItem.AutoQuote = True
        ' The group numbers 5 for /u:, 6 for /pw: and 74 for /retry are the same ones the options
        ' module gives its matching items.
        MyItem.SharedValuesGroupIndex = 5
        MyItem.ConcatenateTextValueToPrevText = True
        MyItem.InputControlType = InputControlTypeEnum.TextBox
        MyItem.BrowseDialogType = BrowseDialogTypeStruct.Users
        MyItem.PermanentBgColor = _
        globalItemGroup_3_BackgroundColoR_
        MyItem.SyntaxPosition = q
        ReDim Preserve InitializeRepAdminModifyData.Item( _
            p)
        InitializeRepAdminModifyData.Item(p) = _
        MyItem
        MyItem = InitializeMyCommandItem()
        p += 1
        q += 1
        MyItem.Index = p
        MyItem.DisplayName = "User's password"
        ' The dependency string names the /u: switch of the Domain\User item just above, tying
        ' this required password item to that one.
        MyItem.DependencyPolicies = "/u:^1~2"
        MyItem.Switch = "/pw:"
        MyItem.SharedValuesGroupIndex = 6
        MyItem.IsRequired = True
        MyItem.ConcatenateTextValueToPrevText = True
        MyItem.InputControlType = InputControlTypeEnum.TextBox
        MyItem.IsPassword = True
        MyItem.PermanentBgColor = _
        globalItemGroup_3_BackgroundColoR_
        MyItem.SyntaxPosition = q
        ReDim Preserve InitializeRepAdminModifyData.Item( _
            p)
        InitializeRepAdminModifyData.Item(p) = _
        MyItem
        MyItem = InitializeMyCommandItem()
        p += 1
        q += 1
        MyItem.Index = p
        MyItem.DisplayName = "Retry failed DC binding"
        MyItem.Switch = "/retry"
        MyItem.InputControlType = InputControlTypeEnum.CheckBox
        MyItem.SharedValuesGroupIndex = 74
        MyItem.PermanentBgColor = _
        globalItemGroup_3_BackgroundColoR_
        MyItem.SyntaxPosition = q
        ReDim Preserve InitializeRepAdminModifyData.Item( _
            p)
        InitializeRepAdminModifyData.Item(p) = _
        MyItem

        'Initialize Help item
        MyItem = Nothing
        ' Help starts from MyItem = Nothing rather than InitializeMyCommandItem, so it gets none
        ' of what that function sets and carries only the fields assigned below; p is still
        ' advanced so it lands after the eleven input items.
        p += 1
        q += 1
        MyItem.Index = p
        MyItem.DisplayName = "Help"
        MyItem.Switch = "/help:mod"

        '*NOTE: Only use ONE of two ExecuteOnDBLClick and ExecuteOnSingleClick properties
        MyItem.ExecuteOnDBLClick = True

        MyItem.PermanentBgColor = _
        globalHelpItemBackgroundColoR_
        MyItem.IsHelpItem = True
        ' Help takes globalNextSyntaxPosition_ itself rather than q, so with that value N its
        ' position N sits below every input item here (N + 1 to N + 11).
        MyItem.SyntaxPosition = _
        globalNextSyntaxPosition_
        ReDim Preserve InitializeRepAdminModifyData.Item( _
            p)
        InitializeRepAdminModifyData.Item(p) = _
        MyItem

        ' p holds the last index used, so Count is p + 1: eleven input items at 0 to 10 plus Help
        ' at 11 give Count = 12.
        InitializeRepAdminModifyData.Count = p + 1

    End Function

End Module
