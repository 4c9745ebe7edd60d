''' <summary>
''' Builds the argument table for showing HTTPS tunnel interfaces: a store combo box offering active
''' or persistent, and a help entry. Items are appended one at a time, growing the array as the
''' index and syntax position advance together. Count is set only after the last append.
''' </summary>
Module HTTPSTunnel_Show_Interfaces
    Public Function InitializeNetshInterfaceHTTPSTunnelShowInterfacesData() As MyCommandItemCollection
        Dim result As MyCommandItemCollection, temp As MyCommandItem
        With result
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            ' Both counters step up before each item, so the store item gets Index 0 and position
            ' 5, and help gets Index 1 and position 6.
            Dim ItemIndex As Integer = -1, SyntaxPos As Integer = 4
            'store
            temp = InitializeMyCommandItem()
            ItemIndex = ItemIndex + 1 : SyntaxPos = SyntaxPos + 1
            With temp
                .DisplayName = "store"
                .Switch = "store="
                .Index = ItemIndex
                .InputControlType = InputControlTypeEnum.ComboBox
                ' This first call, with both flags true, comes before any entry is added. Each
                ' later call passes its result as the slot for one SetComboBoxData entry.
                IncrementComboIndex(True, True)
                SetComboBoxData(.ComboBoxItems, "Active", "active", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "Persistent", "persistent", IncrementComboIndex(False, False))
                .ConcatenateTextValueToPrevText = True
                .SyntaxPosition = SyntaxPos
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            End With
            ' ReDim Preserve grows the array to ItemIndex + 1 slots while keeping the items
            ' already stored.
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = temp
            'Help
            temp = New MyCommandItem
            ItemIndex = ItemIndex + 1 : SyntaxPos = SyntaxPos + 1
            With temp
                .Index = ItemIndex
                .DisplayName = "Help"
                .Switch = "?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = SyntaxPos
            End With
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = temp
            ' After two appends ItemIndex is 1, so Count becomes 2.
            .Count = ItemIndex + 1
        End With
        InitializeNetshInterfaceHTTPSTunnelShowInterfacesData = result
    End Function
End Module
