''' <summary>
''' Builds the item list for setting bindings: a target server, an interface name with a NicName
''' browser, a Mode choice of enable or disable, and a help item. Items are created from
''' InitializeMyCommandItem, numbered by a running index and appended by growing the Item array one
''' slot at a time. Only the help item is built without the template. The collection is returned
''' marked end of branch and unselected, with Count set from the last index.
''' </summary>
Module DHCP_V4_Set_Bindings
    Public Function InitializeNetshDHCPV4SetBindingsData() As MyCommandItemCollection
        Dim tmpCommandItemCollection As MyCommandItemCollection = Nothing
        With tmpCommandItemCollection
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True '//there are no other parameters AFTER this command. 
            .CurrentlySelectedItemIndex = -1 'at the moment, nothing is selected.
        End With
        Dim tmpCommandItem As MyCommandItem
        Dim CurrentItemIndex As Integer = -1
        ' With four increments, the interface takes 9, Mode 10 and help 11; the 8 reached at the
        ' server is not used.
        Dim syntaxPosition As Integer = 7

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
            ' Fixed at 4 as in the other builders, independent of syntaxPosition.
            .SyntaxPosition = 4
        End With
        With tmpCommandItemCollection
            ReDim Preserve .Item(CurrentItemIndex)
            .Item(CurrentItemIndex) = tmpCommandItem
        End With

        tmpCommandItem = InitializeMyCommandItem()
        CurrentItemIndex += 1
        syntaxPosition += 1
        With tmpCommandItem
            .Index = CurrentItemIndex
            .DisplayName = "interface"
            .InputControlType = InputControlTypeEnum.TextBox '//1-->textbox, 2-->label, 3-->number from the other control, 4-->number from the other control*4, 5-->combobox 
            .BrowseDialogType = BrowseDialogTypeStruct.NicName
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        With tmpCommandItemCollection
            ReDim Preserve .Item(CurrentItemIndex)
            .Item(CurrentItemIndex) = tmpCommandItem
        End With

        tmpCommandItem = InitializeMyCommandItem()
        CurrentItemIndex += 1
        syntaxPosition += 1
        With tmpCommandItem
            .Index = CurrentItemIndex
            .DisplayName = "Mode"
            .InputControlType = InputControlTypeEnum.TextAndComboBox '//1-->textbox, 2-->label, 3-->number from the other control, 4-->number from the other control*4, 5-->combobox 
            ' Neither the interface nor Mode sets IsRequired, so every item of this command is
            ' left optional.
            .AutoQuote = True

            ' Enable and Disable get successive indexes from the IncrementComboIndex(False, False)
            ' calls that follow this first call.
            IncrementComboIndex(True, True)
            SetComboBoxData(.ComboBoxItems, "Enable", "enable", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "Disable", "disable", IncrementComboIndex(False, False))
            ' Of the builders shown, only this Mode item sets ForceTextValueColorToSwitchColor.
            .ForceTextValueColorToSwitchColor = True

            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        With tmpCommandItemCollection
            ReDim Preserve .Item(CurrentItemIndex)
            .Item(CurrentItemIndex) = tmpCommandItem
        End With

        Dim helpItem As MyCommandItem
        ' helpItem skips InitializeMyCommandItem, so fields left unset hold the type's defaults;
        ' it lands at index 3.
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

        ' Set after the last append: 3 + 1 = 4 items.
        tmpCommandItemCollection.Count = CurrentItemIndex + 1

        Return tmpCommandItemCollection

    End Function
End Module
