''' <summary>
''' Produces the item list for an import command's parameters, mirroring the export builder except
''' that the required file name offers an open-file browser. Items are built one at a time from
''' InitializeMyCommandItem, given an index and syntax position, and appended by growing the Item
''' array with ReDim Preserve. The returned collection is flagged end of branch, starts with no
''' selection (-1) and ends with Count equal to its last index plus one.
''' </summary>
Module DHCP_V4_Import
    Public Function InitializeNetshDHCPV4ImportData() As MyCommandItemCollection
        Dim tmpCommandItemCollection As MyCommandItemCollection = Nothing
        With tmpCommandItemCollection
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True '//there are no other parameters AFTER this command. 
            .CurrentlySelectedItemIndex = -1 'at the moment, nothing is selected.
        End With
        Dim tmpCommandItem As MyCommandItem
        ' Each block increments before use, so items land at 0, 1, 2 and 3 and the array never has
        ' a gap.
        Dim CurrentItemIndex As Integer = -1
        ' Ends at 11 for the help item after four increments; the file name and scope take 9 and
        ' 10.
        Dim syntaxPosition As Integer = 7 '//netsh dhcp server ip4 import <file name> <scope list/filter/all>

        '----------------------------------------------
        tmpCommandItem = InitializeMyCommandItem()
        CurrentItemIndex += 1
        syntaxPosition += 1
        With tmpCommandItem
            .Index = CurrentItemIndex
            .DisplayName = "target server"
            ' Group 9 is the value given to the target server item in every builder shown here.
            .SharedValuesGroupIndex = 9 'the target server shares the tag from any other target server.
            .InputControlType = InputControlTypeEnum.TextBox '//1-->textbox, 2-->label, 3-->number from the other control, 4-->number from the other control*4, 5-->combobox 
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 4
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
            .DisplayName = "File name"
            .InputControlType = InputControlTypeEnum.TextBox '//1-->textbox, 2-->label, 3-->number from the other control, 4-->number from the other control*4, 5-->combobox 
            ' Open-file browser, the one setting that differs from the export builder's file name
            ' item.
            .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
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

            ' This first call, with True, True, comes before the entries; each entry's index then
            ' comes from a further call with False, False.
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
        ' Both increments share one line; help sits at index 3 and position 11.
        CurrentItemIndex += 1 : syntaxPosition += 1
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

        ' Count is 4 at this point, so callers see every slot in Item.
        Return tmpCommandItemCollection

    End Function
End Module
