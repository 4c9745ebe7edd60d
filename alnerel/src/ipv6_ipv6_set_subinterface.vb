' Builds and returns a new five-parameter collection for the sub-interface command instead of
' writing into the shared tree. Two counters drive it: itemIndeX starts at -1 and syntaxPosition
' at 6. Both are bumped before each item, so the items get indices 0 to 4 and syntax positions 7
' to 11. Each item is appended by growing the array one slot with ReDim Preserve, and Count is set
' once after the last item.
Imports System.Net.NetworkInformation
Module IPv6_IPv6_Set_SubInterface

    Public Function InitializeNetshInterfaceIPv6IPv6SetSubInterfaceData() As MyCommandItemCollection

        Dim sub_CmdListItems As New MyCommandItemCollection
        sub_CmdListItems.ExtractDataOfSelectedItemOnly = False
        sub_CmdListItems.IsEndOfBranch = True
        sub_CmdListItems.CurrentlySelectedItemIndex = -1

        Dim item As New MyCommandItem

        Dim itemIndeX As Integer = -1
        Dim syntaxPosition As Integer = 6

        itemIndeX += 1
        syntaxPosition += 1

        ' Preserve keeps the items already stored while adding one slot, so here the array is
        ' sized to hold index 0.
        ReDim Preserve sub_CmdListItems.Item(itemIndeX)
        ' The interface item starts from a shared template. Its Index, SyntaxPosition and Switch
        ' are then overwritten to fit this command's position.
        sub_CmdListItems.Item(itemIndeX) = InitializeNesthInterfaceNameSharedSwitchData()
        sub_CmdListItems.Item(itemIndeX).Index = itemIndeX
        sub_CmdListItems.Item(itemIndeX).SyntaxPosition = syntaxPosition
        sub_CmdListItems.Item(itemIndeX).Switch = "interface="

        '............................................................................

        item = InitializeMyCommandItem()

        ' item is reassigned from InitializeMyCommandItem before each parameter instead of reusing
        ' the previous item's settings, and only afterwards is it copied into the new slot.
        itemIndeX += 1
        syntaxPosition += 1

        With item

            .DisplayName = "MTU"
            .Switch = "mtu="
            .Index = itemIndeX
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = syntaxPosition
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With

        ReDim Preserve sub_CmdListItems.Item(itemIndeX)
        sub_CmdListItems.Item(itemIndeX) = item

        '............................................................................

        item = InitializeMyCommandItem()

        itemIndeX += 1
        syntaxPosition += 1

        With item

            .DisplayName = "Sub-Interface LUID"
            .Switch = "subinterface="
            .Index = itemIndeX
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = syntaxPosition
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With

        ReDim Preserve sub_CmdListItems.Item(itemIndeX)
        sub_CmdListItems.Item(itemIndeX) = item

        '............................................................................

        item = InitializeMyCommandItem()

        itemIndeX += 1
        syntaxPosition += 1

        With item
            .Index = itemIndeX
            .DisplayName = "Store"
            .Switch = "store="
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Two slots hold the two store entries. IncrementComboIndex supplies the index for all
            ' four writes, and each of those indices must be 0 or 1 because only two slots exist.
            ReDim .ComboBoxItems.Item(1)
            .ComboBoxItems.Count = 2
            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Setting will disappear on next boot"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "active"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Setting will be persistent "
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "persistent"
            ' None of this builder's items set AutoQuote, unlike the route and state parameters.
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With

        ReDim Preserve sub_CmdListItems.Item(itemIndeX)
        sub_CmdListItems.Item(itemIndeX) = item

        '............................................................................

        Dim help As New MyCommandItem

        ' After this increment itemIndeX is 4 and syntaxPosition is 11, so help is the last of
        ' five items.
        itemIndeX += 1
        syntaxPosition += 1

        With help
            .Index = itemIndeX
            .DisplayName = "Help"
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = syntaxPosition
        End With

        ReDim Preserve sub_CmdListItems.Item(itemIndeX)
        sub_CmdListItems.Item(itemIndeX) = help

        '............................................................................

        sub_CmdListItems.Count = itemIndeX + 1

        ' Count was set just above to itemIndeX + 1, which is 4 + 1 = 5, one per slot. A block
        ' inserted before help is numbered and counted automatically by the shared counters.
        Return sub_CmdListItems

    End Function

End Module
