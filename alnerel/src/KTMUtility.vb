''' <summary>
''' Builds the command items for a utility whose command is chosen from eight entries, such as
''' listing, resolving or forcing transactions. The items are a required command chooser, four text
''' fields and a trailing help item. Each item takes its index from the counter l and its syntax
''' position from a local copy of globalNextSyntaxPosition_, so indexes and positions both follow
''' insertion order. The text fields carry DependencyPolicies strings that refer back to the command
''' item by its GUID and its combo values. Those strings must stay in step with that item.
''' </summary>
Module KTMUtility
    Function InitializeKTMUtilityData() As MyCommandItemCollection
        Dim commandItems As MyCommandItemCollection
        commandItems.ExtractDataOfSelectedItemOnly = False
        commandItems.IsEndOfBranch = True
        commandItems.CurrentlySelectedItemIndex = -1

        ' l holds the last filled index. It starts at -1 and is incremented before each use, which
        ' gives indexes 0, 1, 2 and so on and leaves l at the top index for Count at the end.
        Dim l As Integer = -1
        ' The shared counter moves only once per call, not once per item. For example, a counter
        ' of 10 becomes 11, and the six items then get positions 12 through 17 from the local
        ' copy.
        globalNextSyntaxPosition_ += 1

        Dim tempSyntaxPosition As Integer = globalNextSyntaxPosition_
        Dim tmItem1 As MyCommandItem = InitializeMyCommandItem()
        l += 1
        tempSyntaxPosition += 1
        tmItem1.Index = l
        tmItem1.DisplayName = "Command"
        tmItem1.GUID = "0002-000001"
        tmItem1.ForceTextValueColorToSwitchColor = True
        tmItem1.InputControlType = InputControlTypeEnum.TextAndComboBox
        tmItem1.IsRequired = True
        ' This call uses both flags True, comes before any entry and has its result discarded.
        ' Each entry below then takes its combo index from a call with both flags False.
        IncrementComboIndex(True, True)
        SetComboBoxData(tmItem1.ComboBoxItems, "List TMS", "list tms", IncrementComboIndex(False, False))
        SetComboBoxData(tmItem1.ComboBoxItems, "List transactions", "list transactions", IncrementComboIndex(False, False))
        SetComboBoxData(tmItem1.ComboBoxItems, "Resolve complete", "resolve complete", IncrementComboIndex(False, False))
        SetComboBoxData(tmItem1.ComboBoxItems, "Resolve commit", "resolve commit", IncrementComboIndex(False, False))
        SetComboBoxData(tmItem1.ComboBoxItems, "Resolve rollback", "resolve rollback", IncrementComboIndex(False, False))
        SetComboBoxData(tmItem1.ComboBoxItems, "Force commit", "force commit", IncrementComboIndex(False, False))
        SetComboBoxData(tmItem1.ComboBoxItems, "Force rollback", "force rollback", IncrementComboIndex(False, False))
        SetComboBoxData(tmItem1.ComboBoxItems, "Forget a committed transaction", "forget", IncrementComboIndex(False, False))
        tmItem1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmItem1.SyntaxPosition = tempSyntaxPosition

        ' ReDim Preserve grows the array to l + 1 slots and keeps the earlier items, so items must
        ' be added in index order.
        ReDim Preserve commandItems.Item(l)
        commandItems.Item(l) = tmItem1

        Dim tmItem2 As MyCommandItem = InitializeMyCommandItem()
        l += 1
        tempSyntaxPosition += 1
        tmItem2.Index = l
        tmItem2.DisplayName = "{ Tm Guid }"
        ' Each policy names a command value followed by tmItem1's GUID in braces. Renaming a combo
        ' value or the GUID on tmItem1 means editing these strings too.
        tmItem2.DependencyPolicies = "list transactions{0002-000001}^14~2,resolve complete{0002-000001}^13~2"
        tmItem2.InputControlType = InputControlTypeEnum.TextBox
        tmItem2.AutoQuote = True
        tmItem2.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmItem2.SyntaxPosition = tempSyntaxPosition

        ReDim Preserve commandItems.Item(l)
        commandItems.Item(l) = tmItem2

        Dim tmItem3 As MyCommandItem = InitializeMyCommandItem()
        l += 1
        tempSyntaxPosition += 1
        tmItem3.Index = l
        tmItem3.DisplayName = "{ Rm Guid }"
        tmItem3.DependencyPolicies = "resolve complete{0002-000001}^13~2"
        tmItem3.InputControlType = InputControlTypeEnum.TextBox
        tmItem3.AutoQuote = True
        tmItem3.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmItem3.SyntaxPosition = tempSyntaxPosition

        ReDim Preserve commandItems.Item(l)
        commandItems.Item(l) = tmItem3

        Dim tmItem4 As MyCommandItem = InitializeMyCommandItem()
        l += 1
        tempSyntaxPosition += 1
        tmItem4.Index = l
        tmItem4.DisplayName = "{ En Guid }"
        tmItem4.DependencyPolicies = "resolve complete{0002-000001}^13~2"
        tmItem4.InputControlType = InputControlTypeEnum.TextBox
        tmItem4.AutoQuote = True
        tmItem4.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmItem4.SyntaxPosition = tempSyntaxPosition

        ReDim Preserve commandItems.Item(l)
        commandItems.Item(l) = tmItem4

        Dim tmItem5 As MyCommandItem = InitializeMyCommandItem()
        l += 1
        tempSyntaxPosition += 1
        tmItem5.Index = l
        tmItem5.DisplayName = "{ Tx Guid }"
        ' Unlike the other GUID fields, this one is required, and its policies list the commit and
        ' rollback commands instead of list or resolve complete.
        tmItem5.DependencyPolicies = "force commit{0002-000001}^1~2,force rollback{0002-000001}^1~2,resolve commit{0002-000001}^1~2,resolve rollback{0002-000001}^1~2"
        tmItem5.InputControlType = InputControlTypeEnum.TextBox
        tmItem5.IsRequired = True
        tmItem5.AutoQuote = True
        tmItem5.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmItem5.SyntaxPosition = tempSyntaxPosition

        ReDim Preserve commandItems.Item(l)
        commandItems.Item(l) = tmItem5

        ' helpItem does not go through InitializeMyCommandItem, so every field not set below keeps
        ' the type's default value.
        Dim helpItem As MyCommandItem
        l += 1
        tempSyntaxPosition += 1
        helpItem.Index = l
        helpItem.DisplayName = "Help"
        helpItem.ExecuteOnDBLClick = True
        helpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        helpItem.IsHelpItem = True
        helpItem.SyntaxPosition = tempSyntaxPosition

        ReDim Preserve commandItems.Item(l)
        commandItems.Item(l) = helpItem

        ' With six items l ends at 5, so Count is 6.
        commandItems.Count = l + 1
        Return commandItems
    End Function
End Module
