''' <summary>
''' Builds the item list for a filter-setting command: an optional target server, two required
''' yes/no items for the enforce allow and enforce deny lists, and a help item. Both enforce items
''' carry a switch ending in '=' with values 1 and 0, and set ConcatenateTextValueToPrevText. Items
''' come from InitializeMyCommandItem, get the next index and are appended as ReDim Preserve grows
''' the Item array. Count is set from the last index before the end-of-branch collection is
''' returned.
''' </summary>
Module DHCP_V4_Set_Filter
    Public Function InitializeNetshDHCPV4SetFilterData() As MyCommandItemCollection
        Dim tmpCommandItemCollection As MyCommandItemCollection = Nothing
        With tmpCommandItemCollection
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True '//there are no other parameters AFTER this command. 
            .CurrentlySelectedItemIndex = -1 'at the moment, nothing is selected.
        End With
        Dim tmpCommandItem As MyCommandItem
        Dim CurrentItemIndex As Integer = -1
        ' After the increments the allow item holds 9, deny 10 and help 11.
        Dim syntaxPosition As Integer = 7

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
            .SyntaxPosition = 4
        End With
        With tmpCommandItemCollection
            ReDim Preserve .Item(CurrentItemIndex)
            ' The first ReDim Preserve creates a one-slot array; each later one adds a slot and
            ' keeps prior items.
            .Item(CurrentItemIndex) = tmpCommandItem
        End With

        '----------------------------------------------
        tmpCommandItem = InitializeMyCommandItem()
        CurrentItemIndex += 1
        syntaxPosition += 1
        With tmpCommandItem
            .Index = CurrentItemIndex
            .DisplayName = "enforce allow list"
            ' The switch ends in '=', so choosing Yes gives the value 1 after enforceallowlist=.
            .Switch = "enforceallowlist="
            .InputControlType = InputControlTypeEnum.TextAndComboBox '//1-->textbox, 2-->label, 3-->number from the other control, 4-->number from the other control*4, 5-->combobox 
            .IsRequired = True
            .AutoQuote = True

            ' Yes maps to 1 and No to 0; each entry's index comes from its own
            ' IncrementComboIndex(False, False) call after this first one.
            IncrementComboIndex(True, True)
            SetComboBoxData(.ComboBoxItems, "Yes", "1", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "No", "0", IncrementComboIndex(False, False))

            .ConcatenateTextValueToPrevText = True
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
            .DisplayName = "enforce deny list"
            ' Same pattern for the deny list: choosing No gives 0 after enforcedenylist=.
            .Switch = "enforcedenylist="
            .InputControlType = InputControlTypeEnum.TextAndComboBox '//1-->textbox, 2-->label, 3-->number from the other control, 4-->number from the other control*4, 5-->combobox 
            .IsRequired = True
            .AutoQuote = True

            IncrementComboIndex(True, True)
            SetComboBoxData(.ComboBoxItems, "Yes", "1", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "No", "0", IncrementComboIndex(False, False))

            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        With tmpCommandItemCollection
            ReDim Preserve .Item(CurrentItemIndex)
            .Item(CurrentItemIndex) = tmpCommandItem
        End With
        '----------------------------------------------
        Dim helpItem As MyCommandItem
        ' Help goes to index 3 and position 11, after the two enforce items.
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

        ' Count holds 3 + 1 = 4 here.
        Return tmpCommandItemCollection

    End Function
End Module
