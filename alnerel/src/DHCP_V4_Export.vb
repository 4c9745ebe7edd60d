''' <summary>
''' Builds and returns the item list describing an export command's parameters: an optional target
''' server, a required file name with a save-file browser, a required scope field offering filter or
''' all, and a help item. Every item follows one pattern: take a template from
''' InitializeMyCommandItem, set its fields, grow the Item array by one slot and store the item
''' there at the running index. The collection is marked end of branch with no selection, and Count
''' is set last from the final index.
''' </summary>
Module DHCP_V4_Export
    Public Function InitializeNetshDHCPV4ExportData() As MyCommandItemCollection
        Dim tmpCommandItemCollection As MyCommandItemCollection = Nothing
        With tmpCommandItemCollection
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True '//there are no other parameters AFTER this command. 
            .CurrentlySelectedItemIndex = -1 'at the moment, nothing is selected.
        End With
        Dim tmpCommandItem As MyCommandItem
        ' Begins at -1 so the increment before each item gives the first one 0; the value serves
        ' as both the item's Index and its array slot.
        Dim CurrentItemIndex As Integer = -1
        ' Advanced once per item: the file name gets 9, the scope 10 and help 11, while the target
        ' server's step to 8 goes unused.
        Dim syntaxPosition As Integer = 7 '//netsh dhcp server ip4 export <file name> <scope list/filter/all>

        '----------------------------------------------
        tmpCommandItem = InitializeMyCommandItem()
        CurrentItemIndex += 1
        syntaxPosition += 1
        With tmpCommandItem
            .Index = CurrentItemIndex
            .DisplayName = "target server"
            .SharedValuesGroupIndex = 9 'the target server shares the tag from any other target server.
            .InputControlType = InputControlTypeEnum.TextBox '//1-->textbox, 2-->label, 3-->number from the other control, 4-->number from the other control*4, 5-->combobox 
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Hard-coded 4 rather than the counter, so the server keeps that position whatever
            ' follows it.
            .SyntaxPosition = 4
        End With
        With tmpCommandItemCollection
            ' Preserve keeps the items already stored while the array grows to CurrentItemIndex +
            ' 1 slots.
            ReDim Preserve .Item(CurrentItemIndex)
            .Item(CurrentItemIndex) = tmpCommandItem
        End With

        '----------------------------------------------
        tmpCommandItem = InitializeMyCommandItem()
        CurrentItemIndex += 1
        syntaxPosition += 1
        With tmpCommandItem
            .Index = CurrentItemIndex
            .DisplayName = "File name"
            .InputControlType = InputControlTypeEnum.TextBox '//1-->textbox, 2-->label, 3-->number from the other control, 4-->number from the other control*4, 5-->combobox 
            .BrowseDialogType = BrowseDialogTypeStruct.FileSave
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        With tmpCommandItemCollection
            ReDim Preserve .Item(CurrentItemIndex)
            .Item(CurrentItemIndex) = tmpCommandItem
        End With

        '----------------------------------------------
        tmpCommandItem = InitializeMyCommandItem()
        CurrentItemIndex += 1
        syntaxPosition += 1
        With tmpCommandItem
            .Index = CurrentItemIndex
            .DisplayName = "Scope list/filter/all"
            .InputControlType = InputControlTypeEnum.TextAndComboBox '//1-->textbox, 2-->label, 3-->number from the other control, 4-->number from the other control*4, 5-->combobox 
            .IsRequired = True
            .AutoQuote = True

            ' Each entry's index comes from its own IncrementComboIndex(False, False) call made
            ' after this one, so line order sets index order; each shown label pairs with a
            ' lower-case value.
            IncrementComboIndex(True, True)
            SetComboBoxData(.ComboBoxItems, "Filter", "filter", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "All", "all", IncrementComboIndex(False, False))

            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        With tmpCommandItemCollection
            ReDim Preserve .Item(CurrentItemIndex)
            .Item(CurrentItemIndex) = tmpCommandItem
        End With
        '----------------------------------------------
        Dim helpItem As MyCommandItem
        CurrentItemIndex += 1 : syntaxPosition += 1
        ' Not built from InitializeMyCommandItem, so any field not set below keeps the type's
        ' default.
        With helpItem
            .Index = CurrentItemIndex
            .DisplayName = "Help"
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = syntaxPosition
        End With
        With tmpCommandItemCollection
            ReDim Preserve .Item(CurrentItemIndex)
            .Item(CurrentItemIndex) = helpItem
        End With
        '----------------------------------------------
        tmpCommandItemCollection.Count = CurrentItemIndex + 1

        ' Count is 3 + 1 = 4 here, one per stored item.
        Return tmpCommandItemCollection

    End Function
End Module
