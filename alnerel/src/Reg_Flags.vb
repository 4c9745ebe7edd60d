' Builds the item list for a registry flags command screen: a fixed HKLM\Software root key, a
' subkey, a set or query choice, three flag check boxes and a help item. Items are filled in order
' and appended to the collection's Item array with ReDim Preserve, taking consecutive syntax
' positions from the shared globalNextSyntaxPosition_ counter. The subkey depends on the root key
' through GUID 0003-000001, and each check box depends on the set / query combo through GUID
' 0003-000002 with the prefix set.
Imports System

Module Reg_Flags

    Function InitializeRegFlagsData() As MyCommandItemCollection
        Dim ret As New MyCommandItemCollection

        ret.ExtractDataOfSelectedItemOnly = False
        ret.IsEndOfBranch = True
        ret.CurrentlySelectedItemIndex = -1

        Dim Item As New MyCommandItem, Index As Integer = -1

        ' Advanced once per call: from 20 it becomes 21, and the seven items here get positions 22
        ' to 28.
        globalNextSyntaxPosition_ += 1
        Dim Syntax As Integer = globalNextSyntaxPosition_

        '=======================================================

        Item = InitializeMyCommandItem()
        Index += 1 : Syntax += 1
        Item.Index = Index
        Item.DisplayName = "root key"
        Item.GUID = "0003-000001"
        Item.ForceTextValueColorToSwitchColor = True
        Item.QuotingGroup = 1
        Item.InputControlType = InputControlTypeEnum.ComboBox
        Item.IsRequired = True
        Item.AutoQuote = True
        '-
        IncrementComboIndex(True, True)
        ' This is the only entry, so the root key is always HKLM\Software; no
        ' SharedValuesGroupIndex is set, unlike the export and query root keys.
        SetComboBoxData(Item.ComboBoxItems, "HKLM\Software", "hklm\Software", IncrementComboIndex(False, False))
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
        ' Unlike the export and query subkeys, this one is not marked IsRequired.
        Item.InputControlType = InputControlTypeEnum.TextBox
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
        Item.DisplayName = "set / query"
        ' Each of the three check boxes below names this GUID in its DependencyPolicies.
        Item.GUID = "0003-000002"
        Item.ForceTextValueColorToSwitchColor = True
        Item.InputControlType = InputControlTypeEnum.ComboBox
        Item.AutoQuote = True
        '-
        IncrementComboIndex(True, True)
        ' The value set is the prefix used in the check boxes' policies; the value query appears
        ' in none of them.
        SetComboBoxData(Item.ComboBoxItems, "set flags", "set", IncrementComboIndex(False, False))
        SetComboBoxData(Item.ComboBoxItems, "query flags", "query", IncrementComboIndex(False, False))
        '-
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = Syntax
        '-
        ReDim Preserve ret.Item(Index) : ret.Item(Index) = Item
        '=======================================================

        Item = InitializeMyCommandItem()
        Index += 1 : Syntax += 1
        Item.Index = Index
        Item.DisplayName = "dont virtualize"
        Item.Switch = "dont_virtualize"
        ' Prefix set plus the braced GUID of the set / query combo; changing that combo's value or
        ' GUID means updating all three check boxes.
        Item.DependencyPolicies = "set{0003-000002}^1~2"
        Item.InputControlType = InputControlTypeEnum.CheckBox
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = Syntax
        '-
        ReDim Preserve ret.Item(Index) : ret.Item(Index) = Item
        '=======================================================

        Item = InitializeMyCommandItem()
        Index += 1 : Syntax += 1
        Item.Index = Index
        Item.DisplayName = "dont silent fail"
        Item.Switch = "dont_silent_fail"
        Item.DependencyPolicies = "set{0003-000002}^1~2"
        Item.InputControlType = InputControlTypeEnum.CheckBox
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = Syntax
        '-
        ReDim Preserve ret.Item(Index) : ret.Item(Index) = Item
        '=======================================================

        Item = InitializeMyCommandItem()
        Index += 1 : Syntax += 1
        Item.Index = Index
        Item.DisplayName = "recurse flag"
        Item.Switch = "recurse_flag"
        Item.DependencyPolicies = "set{0003-000002}^1~2"
        Item.InputControlType = InputControlTypeEnum.CheckBox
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

        ' The last slot is 6, so Count holds 7.
        Return ret

    End Function

End Module
