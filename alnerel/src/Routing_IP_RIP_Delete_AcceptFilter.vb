''' <summary>
''' Builds the option list for deleting a RIP acceptance filter: a required interface name, a
''' required address pair and help. The collection is marked IsEndOfBranch, so nothing hangs below
''' it. Each item is filled in the reused temp_item1 and stored at the slot equal to its Index.
''' SyntaxPosition is Index + SyntaxModifier, which places these options after the parent's position
''' 6.
''' </summary>
Friend Module Routing_IP_RIP_Delete_AcceptFilter
    Public Function InitializeNetshRoutingIPRIPDeleteAcceptFilterData() As MyCommandItemCollection

        With InitializeNetshRoutingIPRIPDeleteAcceptFilterData
            .Count = 3
            ' Count is set first, so ReDim .Item(.Count - 1) gives exactly Count slots: 3 gives
            ' indices 0 to 2.
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh routing IP RIP Delete AcceptFilter"

            Dim ItemListCounter As Integer
            Dim temp_item1 As MyCommandItem

            'Item 1
            ItemListCounter = 0
            ' Assigning Nothing resets temp_item1, so fields set for an earlier item, such as
            ' SharedValuesGroupIndex or BrowseDialogType, don't carry into the next one.
            temp_item1 = Nothing
            temp_item1.Index = ItemListCounter
            temp_item1.DisplayName = "Interface Name"
            temp_item1.Switch = "name="
            ' 43 is the same group index that every Interface Name item in these RIP builders
            ' uses.
            temp_item1.SharedValuesGroupIndex = 43
            temp_item1.InputControlType = InputControlTypeEnum.TextBox
            temp_item1.BrowseDialogType = BrowseDialogTypeStruct.NicName
            temp_item1.AutoQuote = True
            temp_item1.IsRequired = True
            temp_item1.ConcatenateTextValueToPrevText = True
            temp_item1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Index 0 plus SyntaxModifier 7 gives position 7. The address pair then gets 8 and
            ' help gets 9.
            temp_item1.SyntaxPosition = ItemListCounter + SyntaxModifier
            .Item(ItemListCounter) = temp_item1


            'Item 2
            ItemListCounter = 1
            temp_item1 = Nothing
            temp_item1.Index = ItemListCounter
            temp_item1.DisplayName = "Address Pair"
            ' Unlike the interface name, the address pair has no AutoQuote, no browse dialog and
            ' no shared values group.
            temp_item1.Switch = "addr="
            temp_item1.InputControlType = InputControlTypeEnum.TextBox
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
            temp_item1.SyntaxPosition = ItemListCounter + SyntaxModifier
            .Item(ItemListCounter) = temp_item1

        End With
    End Function
End Module
