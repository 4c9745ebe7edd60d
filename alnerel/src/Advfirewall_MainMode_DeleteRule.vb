''' <summary>
''' Builds the option list for deleting a main-mode advanced-firewall rule: a required, auto-quoted
''' Name text box, Profile and Type combo boxes, and a Help item. Each item is built in TempItem,
''' given the next Index and SyntaxPosition, and appended to the collection's Item array. The
''' collection's Count is set only after the last item is added. The caller gets a collection with
''' no item selected that is marked as the end of its branch.
''' </summary>
Module Advfirewall_MainMode_DeleteRule
    Public Function InitializeAdvfirewallMainModeDeleteRuleData() As MyCommandItemCollection
        Dim CurrentItemCollection As New MyCommandItemCollection
        Dim TempItem As New MyCommandItem
        CurrentItemCollection.ExtractDataOfSelectedItemOnly = False
        CurrentItemCollection.IsEndOfBranch = True
        CurrentItemCollection.CurrentlySelectedItemIndex = -1
        Dim ItemIndex As Integer = -1
        ' SyntaxPosition starts at 4 and is incremented before each use, so Name, Profile, Type
        ' and Help get positions 5, 6, 7 and 8, while their Index values run 0 to 3.
        Dim SyntaxPosition As Integer = 4
        ' Each item starts from InitializeMyCommandItem, so properties that are not set below keep
        ' whatever that function gives them.
        TempItem = InitializeMyCommandItem()
        With TempItem
            ItemIndex += 1
            SyntaxPosition += 1
            .Index = ItemIndex
            .DisplayName = "Name"
            .Switch = "name="
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SyntaxPosition
        End With
        ' ReDim Preserve grows the array to ItemIndex + 1 slots and keeps the items already
        ' stored. Here that is 1 slot, then 2 and 3 for the later items.
        ReDim Preserve CurrentItemCollection.Item(ItemIndex)
        CurrentItemCollection.Item(ItemIndex) = TempItem

        TempItem = InitializeMyCommandItem()
        With TempItem
            ItemIndex += 1
            SyntaxPosition += 1
            .Index = ItemIndex
            .DisplayName = "Profile"
            .Switch = "profile="
            .InputControlType = InputControlTypeEnum.ComboBox
            'Initialize the combo list array
            ReDim .ComboBoxItems.Item(4)
            .ComboBoxItems.Count = 5
            'First item must be defined as below
            'corresponds to not choosing an item and
            'using the "Default Text"
            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Any (default)"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "any"
            'All subsequent list items MUST BE POPULATED as below
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Domain"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "domain"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Current"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "current"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Private"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "private"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Public"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "public"
            ' The chosen value is concatenated to the text before it. The combo Switch values
            ' already include "profile=" and "type=", which have no trailing space.
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SyntaxPosition
        End With
        ReDim Preserve CurrentItemCollection.Item(ItemIndex)
        CurrentItemCollection.Item(ItemIndex) = TempItem

        TempItem = InitializeMyCommandItem()
        With TempItem
            ItemIndex += 1
            SyntaxPosition += 1
            .Index = ItemIndex
            .DisplayName = "Type"
            .Switch = "type="
            .InputControlType = InputControlTypeEnum.ComboBox
            'Initialize the combo list array
            ReDim .ComboBoxItems.Item(1)
            .ComboBoxItems.Count = 2
            'First item must be defined as below
            'corresponds to not choosing an item and
            'using the "Default Text"
            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Dynamic"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "dynamic"
            'All subsequent list items MUST BE POPULATED as below
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Static (default)"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "static"
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SyntaxPosition
        End With
        ReDim Preserve CurrentItemCollection.Item(ItemIndex)
        CurrentItemCollection.Item(ItemIndex) = TempItem

        ' Unlike the other items, the help item is not built from InitializeMyCommandItem. It is
        ' marked as a help item and runs on double-click with the "/?" switch.
        Dim HelpItem As MyCommandItem
        With HelpItem
            ItemIndex += 1
            SyntaxPosition += 1
            .Index = ItemIndex
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = SyntaxPosition
        End With
        ReDim Preserve CurrentItemCollection.Item(ItemIndex)
        CurrentItemCollection.Item(ItemIndex) = HelpItem

        ' Count is the last index plus one. After the four items, ItemIndex is 3, so Count is 4,
        ' matching the array length.
        CurrentItemCollection.Count = ItemIndex + 1
        Return CurrentItemCollection
    End Function

End Module
