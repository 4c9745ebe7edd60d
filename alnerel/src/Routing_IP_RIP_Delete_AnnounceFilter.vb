''' <summary>
''' Builds the option list for deleting a RIP announce filter. It mirrors the acceptance filter
''' leaf: a required interface name, a required address pair and a help entry, held in a three-slot
''' IsEndOfBranch collection. Items are assembled one at a time in temp_item1. Their positions run
''' 7, 8, 9 from Index + SyntaxModifier.
''' </summary>
Friend Module Routing_IP_RIP_Delete_AnnounceFilter
    Public Function InitializeNetshRoutingIPRIPDeleteAnnounceFilterData() As MyCommandItemCollection

        With InitializeNetshRoutingIPRIPDeleteAnnounceFilterData
            .Count = 3
            ' With Count at 3, the ReDim bound is 2, so the array length and Count stay equal.
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh routing IP RIP Delete AnnounceFilter"

            Dim ItemListCounter As Integer
            Dim temp_item1 As MyCommandItem

            'Item 1
            ItemListCounter = 0
            ' The reset gives each item default values for every field it does not set below.
            temp_item1 = Nothing
            temp_item1.Index = ItemListCounter
            temp_item1.DisplayName = "Interface Name"
            temp_item1.Switch = "name="
            ' This group index matches the interface name items in the other RIP leaves.
            temp_item1.SharedValuesGroupIndex = 43
            temp_item1.BrowseDialogType = BrowseDialogTypeStruct.NicName
            temp_item1.InputControlType = InputControlTypeEnum.TextBox
            temp_item1.AutoQuote = True
            temp_item1.IsRequired = True
            temp_item1.ConcatenateTextValueToPrevText = True
            temp_item1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            temp_item1.SyntaxPosition = ItemListCounter + SyntaxModifier
            .Item(ItemListCounter) = temp_item1


            'Item 2
            ItemListCounter = 1
            temp_item1 = Nothing
            temp_item1.Index = ItemListCounter
            temp_item1.DisplayName = "Address Pair"
            temp_item1.Switch = "addr="
            temp_item1.InputControlType = InputControlTypeEnum.TextBox
            temp_item1.IsRequired = True
            temp_item1.ConcatenateTextValueToPrevText = True
            temp_item1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Index 1 + 7 = 8, so the address pair follows the interface name at 7.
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
            ' 2 + 7 = 9 puts help after both options.
            temp_item1.SyntaxPosition = ItemListCounter + SyntaxModifier
            .Item(ItemListCounter) = temp_item1

        End With
    End Function
End Module
