' Builds the item list for a registry query command screen: remote machine, root key and subkey, a
' value choice and value name, a search pattern with its check boxes, a data type filter, verbose
' output, a multi-string separator and a help item. Items are filled in command order, appended to
' the collection's Item array with ReDim Preserve and numbered from the shared
' globalNextSyntaxPosition_ counter. Links run through GUID strings: remote machine and subkey
' depend on the root key, the value name on the value choice and the pattern, the search check
' boxes on the pattern, and the separator on the data type.
Imports System

Module Reg_Query

    Function InitializeRegQueryData() As MyCommandItemCollection
        Dim ret As New MyCommandItemCollection

        ret.ExtractDataOfSelectedItemOnly = False
        ret.IsEndOfBranch = True
        ret.CurrentlySelectedItemIndex = -1

        Dim Item As New MyCommandItem, Index As Integer = -1

        ' Moved by one per call: from 40 it becomes 41, and the fifteen items here get positions
        ' 42 to 56.
        globalNextSyntaxPosition_ += 1
        Dim Syntax As Integer = globalNextSyntaxPosition_

        '=======================================================

        Item = InitializeMyCommandItem()
        Index += 1 : Syntax += 1
        Item.Index = Index
        Item.DisplayName = "remote machine"
        ' The \\ switch, the trailing backslash from TextValueAppendage and the AppendToNextText
        ' flag set the machine name up to run straight into the root key text that follows.
        Item.Switch = "\\"
        ' Two comma-separated entries name the root key GUID, prefixed hklm and hku, two of that
        ' combo's values; hkcu, hkcr and hkcc are not listed.
        Item.DependencyPolicies = "hklm{0003-000001}^1~2,hku{0003-000001}^1~2"
        ' Remote machine, root key and subkey use 62, 63 and 64; the export screen gives its root
        ' key and subkey the same 63 and 64.
        Item.SharedValuesGroupIndex = 62
        Item.QuotingGroup = 1
        Item.TextValueAppendage = "\"
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.AppendToNextText = True
        Item.AutoQuote = True
        Item.ConcatenateTextValueToPrevText = True
        ' This is the only non-help item here with the group 3 background; all the others use
        ' group 1.
        Item.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        Item.SyntaxPosition = Syntax
        '-
        ReDim Preserve ret.Item(Index) : ret.Item(Index) = Item
        '=======================================================

        Item = InitializeMyCommandItem()
        Index += 1 : Syntax += 1
        Item.Index = Index
        Item.DisplayName = "root key"
        ' Both the remote machine and subkey policies name this GUID, so it and its hklm and hku
        ' values must stay as written.
        Item.GUID = "0003-000001"
        Item.ForceTextValueColorToSwitchColor = True
        Item.QuotingGroup = 1
        Item.SharedValuesGroupIndex = 63
        Item.InputControlType = InputControlTypeEnum.ComboBox
        Item.IsRequired = True
        Item.AutoQuote = True
        '-
        IncrementComboIndex(True, True)
        ' Entries are indexed through the same True, True then False, False sequence of
        ' IncrementComboIndex calls used for every combo here.
        SetComboBoxData(Item.ComboBoxItems, "HKLM", "hklm", IncrementComboIndex(False, False))
        SetComboBoxData(Item.ComboBoxItems, "HKCU", "hkcu", IncrementComboIndex(False, False))
        SetComboBoxData(Item.ComboBoxItems, "HKCR", "hkcr", IncrementComboIndex(False, False))
        SetComboBoxData(Item.ComboBoxItems, "HKU", "hku", IncrementComboIndex(False, False))
        SetComboBoxData(Item.ComboBoxItems, "HKCC", "hkcc", IncrementComboIndex(False, False))
        '-
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = Syntax
        '-
        ReDim Preserve ret.Item(Index) : ret.Item(Index) = Item
        '=======================================================

        Item = InitializeMyCommandItem()
        Index += 1 : Syntax += 1
        Item.Index = Index
        Item.DisplayName = "subkey"
        Item.Switch = "\"
        Item.DependencyPolicies = "{0003-000001}^1~2"
        Item.QuotingGroup = 1
        Item.SharedValuesGroupIndex = 64
        Item.InputControlType = InputControlTypeEnum.TextBox
        ' Required, while the remote machine item before it is not.
        Item.IsRequired = True
        Item.AutoQuote = True
        Item.ConcatenateTextValueToPrevText = True
        Item.ConcatenateSwitchToPrevText = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = Syntax
        '-
        ReDim Preserve ret.Item(Index) : ret.Item(Index) = Item
        '=======================================================

        Item = InitializeMyCommandItem()
        Index += 1 : Syntax += 1
        Item.Index = Index
        Item.DisplayName = "query for value"
        ' The Value Name policy names this GUID with the /v prefix.
        Item.GUID = "0003-000002"
        Item.ForceTextValueColorToSwitchColor = True
        Item.InputControlType = InputControlTypeEnum.ComboBox
        Item.AutoQuote = True
        '-
        IncrementComboIndex(True, True)
        ' This item has no Switch; its entries carry /v and /ve as their values.
        SetComboBoxData(Item.ComboBoxItems, "Query for specific registry key values", "/v", IncrementComboIndex(False, False))
        SetComboBoxData(Item.ComboBoxItems, "Query for the default value or empty value name", "/ve", IncrementComboIndex(False, False))
        '-
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = Syntax
        '-
        ReDim Preserve ret.Item(Index) : ret.Item(Index) = Item
        '=======================================================

        Item = InitializeMyCommandItem()
        Index += 1 : Syntax += 1
        Item.Index = Index
        Item.DisplayName = "Value Name"
        ' Two entries: the /v value of the value choice combo, and the pattern item 0003-000003
        ' with no prefix; the digits after ^ differ from the other policies in this file.
        Item.DependencyPolicies = "/v{0003-000002}^14~2,{0003-000003}^4~3"
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.AutoQuote = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = Syntax
        '-
        ReDim Preserve ret.Item(Index) : ret.Item(Index) = Item
        '=======================================================

        Item = InitializeMyCommandItem()
        Index += 1 : Syntax += 1
        Item.Index = Index
        Item.DisplayName = "Query all subkeys and values recursively"
        Item.Switch = "/s"
        Item.InputControlType = InputControlTypeEnum.CheckBox
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = Syntax
        '-
        ReDim Preserve ret.Item(Index) : ret.Item(Index) = Item
        '=======================================================

        Item = InitializeMyCommandItem()
        Index += 1 : Syntax += 1
        Item.Index = Index
        Item.DisplayName = "data / pattern to search for"
        Item.Switch = "/f"
        ' Has no DependencyPolicies of its own, yet /k, /d, /c, /e and the Value Name item all
        ' name this GUID.
        Item.GUID = "0003-000003"
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.AutoQuote = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = Syntax
        '-
        ReDim Preserve ret.Item(Index) : ret.Item(Index) = Item
        '=======================================================

        Item = InitializeMyCommandItem()
        Index += 1 : Syntax += 1
        Item.Index = Index
        Item.DisplayName = "search in key names only"
        Item.Switch = "/k"
        Item.DependencyPolicies = "{0003-000003}^1~2"
        ' /k and /d each list the other's switch with a trailing minus, so renaming either switch
        ' must be mirrored in the other item.
        Item.ExclusiveList = "/d-"
        Item.InputControlType = InputControlTypeEnum.CheckBox
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = Syntax
        '-
        ReDim Preserve ret.Item(Index) : ret.Item(Index) = Item
        '=======================================================

        Item = InitializeMyCommandItem()
        Index += 1 : Syntax += 1
        Item.Index = Index
        Item.DisplayName = "search in data only"
        Item.Switch = "/d"
        Item.DependencyPolicies = "{0003-000003}^1~2"
        Item.ExclusiveList = "/k-"
        Item.InputControlType = InputControlTypeEnum.CheckBox
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = Syntax
        '-
        ReDim Preserve ret.Item(Index) : ret.Item(Index) = Item
        '=======================================================

        Item = InitializeMyCommandItem()
        Index += 1 : Syntax += 1
        Item.Index = Index
        Item.DisplayName = "search is case sensitive"
        Item.Switch = "/c"
        ' Depends on the pattern item like /k and /d but has no ExclusiveList, so it is not paired
        ' against another switch.
        Item.DependencyPolicies = "{0003-000003}^1~2"
        Item.InputControlType = InputControlTypeEnum.CheckBox
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = Syntax
        '-
        ReDim Preserve ret.Item(Index) : ret.Item(Index) = Item
        '=======================================================

        Item = InitializeMyCommandItem()
        Index += 1 : Syntax += 1
        Item.Index = Index
        Item.DisplayName = "return only exact matches"
        Item.Switch = "/e"
        Item.DependencyPolicies = "{0003-000003}^1~2"
        Item.InputControlType = InputControlTypeEnum.CheckBox
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = Syntax
        '-
        ReDim Preserve ret.Item(Index) : ret.Item(Index) = Item
        '=======================================================

        Item = InitializeMyCommandItem()
        Index += 1 : Syntax += 1
        Item.Index = Index
        Item.DisplayName = "registry value data type"
        Item.GUID = "0003-000004"
        ' The lowercase values follow the /t switch; the separator item's policy matches on /t
        ' reg_multi_sz.
        Item.Switch = "/t"
        Item.InputControlType = InputControlTypeEnum.ComboBox
        '-
        IncrementComboIndex(True, True)
        SetComboBoxData(Item.ComboBoxItems, "REG_SZ", "reg_sz", IncrementComboIndex(False, False))
        SetComboBoxData(Item.ComboBoxItems, "REG_MULTI_SZ", "reg_multi_sz", IncrementComboIndex(False, False))
        SetComboBoxData(Item.ComboBoxItems, "REG_EXPAND_SZ", "reg_expand_sz", IncrementComboIndex(False, False))
        SetComboBoxData(Item.ComboBoxItems, "REG_DWORD", "reg_dword", IncrementComboIndex(False, False))
        SetComboBoxData(Item.ComboBoxItems, "REG_BINARY", "reg_binary", IncrementComboIndex(False, False))
        SetComboBoxData(Item.ComboBoxItems, "REG_NONE", "reg_none", IncrementComboIndex(False, False))
        '-
        Item.AutoQuote = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = Syntax
        '-
        ReDim Preserve ret.Item(Index) : ret.Item(Index) = Item
        '=======================================================

        Item = InitializeMyCommandItem()
        Index += 1 : Syntax += 1
        Item.Index = Index
        Item.DisplayName = "Verbose"
        ' Stands alone, with no policy or exclusive list.
        Item.Switch = "/z"
        Item.InputControlType = InputControlTypeEnum.CheckBox
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = Syntax
        '-
        ReDim Preserve ret.Item(Index) : ret.Item(Index) = Item
        '=======================================================

        Item = InitializeMyCommandItem()
        Index += 1 : Syntax += 1
        Item.Index = Index
        Item.DisplayName = "REG_MULTI_SZ separator character"
        Item.Switch = "/se"
        ' The prefix is the data type's switch, a space and one of its combo values, then that
        ' combo's GUID; changing the switch text or the value reg_multi_sz breaks the match.
        Item.DependencyPolicies = "/t reg_multi_sz{0003-000004}^1~2"
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.AutoQuote = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = Syntax
        '-
        ReDim Preserve ret.Item(Index) : ret.Item(Index) = Item
        '=======================================================

        Dim HelpItem As New MyCommandItem
        ' Made with New rather than InitializeMyCommandItem, so it keeps the type's defaults apart
        ' from the fields set below.
        Index += 1 : Syntax += 1
        HelpItem.Index = Index
        HelpItem.DisplayName = "Help"
        HelpItem.Switch = "/?"
        HelpItem.ExecuteOnDBLClick = True
        HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpItem.IsHelpItem = True
        HelpItem.SyntaxPosition = Syntax
        '-
        ReDim Preserve ret.Item(Index) : ret.Item(Index) = HelpItem
        '=======================================================

        ret.Count = Index + 1

        ' The last slot is 14, so Count holds 15.
        Return ret

    End Function

End Module
