''' <summary>
''' Builds the option list for removing RIP from an interface. It holds one required, auto-quoted
''' interface name with a NIC browse dialog, plus help. The two items go into a two-slot leaf
''' collection.
''' </summary>
Friend Module Routing_IP_RIP_Delete_Interface
    Public Function InitializeNetshRoutingIPRIPDeleteInterfaceData() As MyCommandItemCollection

        With InitializeNetshRoutingIPRIPDeleteInterfaceData
            .Count = 2
            ' Count 2 gives ReDim .Item(1), which makes slots 0 and 1.
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh routing IP RIP Delete Interface"

            Dim ItemListCounter As Integer
            Dim temp_item1 As MyCommandItem

            'Item 1
            ItemListCounter = 0
            temp_item1 = Nothing
            temp_item1.Index = ItemListCounter
            temp_item1.DisplayName = "Interface Name"
            temp_item1.Switch = "name="
            ' This is the same group index 43 used by the interface name in the other RIP leaves.
            temp_item1.SharedValuesGroupIndex = 43
            temp_item1.InputControlType = InputControlTypeEnum.TextBox
            temp_item1.AutoQuote = True
            temp_item1.IsRequired = True
            temp_item1.BrowseDialogType = BrowseDialogTypeStruct.NicName
            temp_item1.ConcatenateTextValueToPrevText = True
            temp_item1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' 0 + 7 gives position 7.
            temp_item1.SyntaxPosition = ItemListCounter + SyntaxModifier
            .Item(ItemListCounter) = temp_item1

            'Help
            ItemListCounter = 1
            temp_item1 = Nothing
            temp_item1.Index = ItemListCounter
            temp_item1.DisplayName = HelpItemDisplayName
            temp_item1.Switch = HelpItemSwitch
            temp_item1.ExecuteOnDBLClick = True
            temp_item1.PermanentBgColor = globalHelpItemBackgroundColoR_
            temp_item1.IsHelpItem = True
            ' Help's position is 2 + SyntaxModifier = 9, not Index + SyntaxModifier. With Index 1,
            ' that would be 8.
            temp_item1.SyntaxPosition = 2 + SyntaxModifier
            .Item(ItemListCounter) = temp_item1

        End With
    End Function
End Module
