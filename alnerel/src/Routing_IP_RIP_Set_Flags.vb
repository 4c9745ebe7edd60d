''' <summary>
''' Builds the option list for RIP set flags. It holds a required interface name, a required flag
''' chosen from a nine-entry combo box, and help. The parts live in a three-slot leaf collection at
''' positions 7, 8 and 9. The combo list is filled inside temp_item1 before that item is stored at
''' index 1.
''' </summary>
Friend Module Routing_IP_RIP_Set_Flags
    Public Function InitializeNetshRoutingIPRIPSetFlagsData() As MyCommandItemCollection

        With InitializeNetshRoutingIPRIPSetFlagsData
            .Count = 3
            ' Count 3 makes slots 0 to 2.
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh routing IP RIP Set Flags"

            Dim ItemListCounter As Integer
            Dim temp_item1 As MyCommandItem

            'Item 1
            ItemListCounter = 0
            temp_item1 = Nothing
            temp_item1.Index = ItemListCounter
            temp_item1.DisplayName = "Interface Name"
            temp_item1.Switch = "name="
            ' This is the group index 43 shared by every Interface Name item here.
            temp_item1.SharedValuesGroupIndex = 43
            temp_item1.InputControlType = InputControlTypeEnum.TextBox
            temp_item1.AutoQuote = True
            temp_item1.BrowseDialogType = BrowseDialogTypeStruct.NicName
            temp_item1.IsRequired = True
            temp_item1.ConcatenateTextValueToPrevText = True
            temp_item1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' 0 + 7 = 7.
            temp_item1.SyntaxPosition = ItemListCounter + SyntaxModifier
            .Item(ItemListCounter) = temp_item1


            'Item 2
            ItemListCounter = 1
            temp_item1 = Nothing
            temp_item1.Index = ItemListCounter
            temp_item1.DisplayName = "Flag(s)"
            temp_item1.Switch = "flag="
            ' ComboBox replaces free text, so the value comes from the fixed list built below.
            temp_item1.InputControlType = InputControlTypeEnum.ComboBox
            ' Count 9 and ReDim Item(8) must agree: indices 0 to 8 hold nine entries. Adding a
            ' flag means raising both.
            temp_item1.ComboBoxItems.Count = 9
            ReDim temp_item1.ComboBoxItems.Item(8)
            ' Each entry pairs a DisplayName label with a lowercase Switch token. Entries are
            ' listed alphabetically by label.
            temp_item1.ComboBoxItems.Item(0).DisplayName = "Accept default routes"
            temp_item1.ComboBoxItems.Item(0).Switch = "acceptdefaultroutes"
            temp_item1.ComboBoxItems.Item(1).DisplayName = "Accept host routes"
            temp_item1.ComboBoxItems.Item(1).Switch = "accepthostroutes"
            temp_item1.ComboBoxItems.Item(2).DisplayName = "Clean up updates"
            temp_item1.ComboBoxItems.Item(2).Switch = "cleanupupdates"
            temp_item1.ComboBoxItems.Item(3).DisplayName = "Clear"
            temp_item1.ComboBoxItems.Item(3).Switch = "clear"
            temp_item1.ComboBoxItems.Item(4).DisplayName = "No subnet summary"
            temp_item1.ComboBoxItems.Item(4).Switch = "nosubnetsummary"
            temp_item1.ComboBoxItems.Item(5).DisplayName = "Poison reverse"
            temp_item1.ComboBoxItems.Item(5).Switch = "poisonreverse"
            temp_item1.ComboBoxItems.Item(6).DisplayName = "Send default routes"
            temp_item1.ComboBoxItems.Item(6).Switch = "senddefaultroutes"
            temp_item1.ComboBoxItems.Item(7).DisplayName = "Split horizon"
            temp_item1.ComboBoxItems.Item(7).Switch = "splithorizon"
            temp_item1.ComboBoxItems.Item(8).DisplayName = "Triggered updates"
            temp_item1.ComboBoxItems.Item(8).Switch = "triggeredupdates"
            ' These settings come after the list is built. Each one is a separate field, so their
            ' order relative to the ComboBoxItems block does not matter.
            temp_item1.AutoQuote = True
            temp_item1.IsRequired = True
            temp_item1.ConcatenateTextValueToPrevText = True
            temp_item1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' 1 + 7 = 8.
            temp_item1.SyntaxPosition = ItemListCounter + SyntaxModifier
            .Item(ItemListCounter) = temp_item1

            'Help
            ItemListCounter = 2
            temp_item1 = Nothing
            temp_item1.Index = ItemListCounter
            temp_item1.DisplayName = HelpItemDisplayName
            temp_item1.Switch = HelpItemSwitch
            temp_item1.ExecuteOnDBLClick = True
            temp_item1.PermanentBgColor = globalHelpItemBackgroundColoR_
            temp_item1.IsHelpItem = True
            ' 2 + 7 = 9.
            temp_item1.SyntaxPosition = ItemListCounter + SyntaxModifier
            .Item(ItemListCounter) = temp_item1
        End With
    End Function
End Module
