''' <summary>
''' Builds the option list for deleting a RIP neighbor: a required interface name, a required
''' neighbor IP address and help. It uses the same three-slot leaf layout as the filter builders.
''' Each item is filled in temp_item1 after a reset and stored at its Index. Positions run 7, 8, 9.
''' </summary>
Friend Module Routing_IP_RIP_Delete_Neighbor
    Public Function InitializeNetshRoutingIPRIPDeleteNeighborData() As MyCommandItemCollection

        With InitializeNetshRoutingIPRIPDeleteNeighborData
            .Count = 3
            ' Count 3 yields slots 0 to 2.
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh routing IP RIP Delete Neighbor"

            Dim ItemListCounter As Integer
            Dim temp_item1 As MyCommandItem

            'Item 1
            ItemListCounter = 0
            ' The reset keeps the first item's browse dialog and group index off the items built
            ' after it.
            temp_item1 = Nothing
            temp_item1.Index = ItemListCounter
            temp_item1.DisplayName = "Interface Name"
            temp_item1.Switch = "name="
            ' This is the shared group value 43, the same one the other Interface Name items use.
            temp_item1.SharedValuesGroupIndex = 43
            temp_item1.InputControlType = InputControlTypeEnum.TextBox
            temp_item1.AutoQuote = True
            temp_item1.BrowseDialogType = BrowseDialogTypeStruct.NicName
            temp_item1.IsRequired = True
            temp_item1.ConcatenateTextValueToPrevText = True
            temp_item1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            temp_item1.SyntaxPosition = ItemListCounter + SyntaxModifier
            .Item(ItemListCounter) = temp_item1


            'Item 2
            ItemListCounter = 1
            temp_item1 = Nothing
            temp_item1.Index = ItemListCounter
            temp_item1.DisplayName = "IP Address"
            ' The switch is addr= like the filter leaves' address pair. Unlike those, this value
            ' is AutoQuote'd.
            temp_item1.Switch = "addr="
            temp_item1.InputControlType = InputControlTypeEnum.TextBox
            temp_item1.AutoQuote = True
            temp_item1.IsRequired = True
            temp_item1.ConcatenateTextValueToPrevText = True
            temp_item1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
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
