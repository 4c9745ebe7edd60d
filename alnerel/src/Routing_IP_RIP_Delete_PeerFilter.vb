''' <summary>
''' Builds the option list for deleting a RIP peer filter. It holds one required, auto-quoted server
''' value, with no browse dialog or shared group, plus help. Both items sit in a two-slot leaf
''' collection.
''' </summary>
Friend Module Routing_IP_RIP_Delete_PeerFilter
    Public Function InitializeNetshRoutingIPRIPDeletePeerFilterData() As MyCommandItemCollection

        With InitializeNetshRoutingIPRIPDeletePeerFilterData
            .Count = 2
            ' ReDim .Item(1) follows from Count 2.
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh routing IP RIP Delete PeerFilter"

            Dim ItemListCounter As Integer
            Dim temp_item1 As MyCommandItem

            'Item 1
            ItemListCounter = 0
            temp_item1 = Nothing
            temp_item1.Index = ItemListCounter
            temp_item1.DisplayName = "Server"
            temp_item1.Switch = "server="
            temp_item1.InputControlType = InputControlTypeEnum.TextBox
            temp_item1.AutoQuote = True
            temp_item1.IsRequired = True
            temp_item1.ConcatenateTextValueToPrevText = True
            temp_item1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' The server option is at 0 + 7 = 7.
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
            ' Help is at 2 + SyntaxModifier = 9, the same as in the interface leaf, not at Index 1
            ' + 7 = 8.
            temp_item1.SyntaxPosition = 2 + SyntaxModifier
            .Item(ItemListCounter) = temp_item1

        End With
    End Function
End Module
