Module DHCP_V4_Set_DNSConfig

    ''' <summary>
    ''' Builds the fields for the DNS update settings: one required switch, three optional
    ''' drop-downs, then Help. Each drop-down writes a 1 or 0.
    ''' </summary>
    Public Function InitializeNetshDHCPV4SetDNSConfigData() As MyCommandItemCollection
        Dim tmpCommandItemCollection As MyCommandItemCollection = Nothing
        With tmpCommandItemCollection
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True '//there are no other parameters AFTER this command. 
            .CurrentlySelectedItemIndex = -1 'at the moment, nothing is selected.
        End With
        Dim tmpCommandItem As MyCommandItem
        Dim CurrentItemIndex As Integer = -1
        ' Worked numbers: the server bump leaves 8 unused, so Enable gets 9, Update 10, Lookup 11,
        ' the non-dynamic setting 12 and Help 13.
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
            ' Fixed at 4 rather than taken from syntaxPosition, matching the server field in the
            ' other modules.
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
            ' Only this item is IsRequired. Update, Lookup and the non-dynamic setting after it
            ' are optional.
            .DisplayName = "Enable"
            .InputControlType = InputControlTypeEnum.TextAndComboBox '//1-->textbox, 2-->label, 3-->number from the other control, 4-->number from the other control*4, 5-->combobox 
            .IsRequired = True 'if this item is "optional and not selected, then as soon as the NEXT required item is selected the values of all items between this one and the last required item will have their values concatenated to the end result string even if they are not selected.
            .AutoQuote = True

            ' In this list the "1" entry comes first, but in the three lists below "0" comes
            ' first. The drop-down index therefore never equals the value written.
            IncrementComboIndex(True, True)
            SetComboBoxData(.ComboBoxItems, "Enable DNS dynamic updates of DNS client information", "1", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "Disable DNS dynamic updates of DNS client information", "0", IncrementComboIndex(False, False))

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
            .DisplayName = "Update"
            .InputControlType = InputControlTypeEnum.TextAndComboBox '//1-->textbox, 2-->label, 3-->number from the other control, 4-->number from the other control*4, 5-->combobox 
            .AutoQuote = True

            IncrementComboIndex(True, True)
            ' Keep each wording with its token when editing. "0" here means update according to
            ' the client request, not disable.
            SetComboBoxData(.ComboBoxItems, "Update according to client request", "0", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "Always update forward and reverse lookups", "1", IncrementComboIndex(False, False))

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
            .DisplayName = "Lookup"
            .InputControlType = InputControlTypeEnum.TextAndComboBox '//1-->textbox, 2-->label, 3-->number from the other control, 4-->number from the other control*4, 5-->combobox 
            .AutoQuote = True

            IncrementComboIndex(True, True)
            ' "0" is listed first, so the first entry disables lookups.
            SetComboBoxData(.ComboBoxItems, "Disable lookups for clients when lease expires", "0", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "Enable lookups for clients when lease expires", "1", IncrementComboIndex(False, False))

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
            .DisplayName = "Updates for Non dynamic update clients"
            .InputControlType = InputControlTypeEnum.TextAndComboBox '//1-->textbox, 2-->label, 3-->number from the other control, 4-->number from the other control*4, 5-->combobox 
            .AutoQuote = True

            IncrementComboIndex(True, True)
            ' As in Lookup, the first entry is "0", meaning Disable.
            SetComboBoxData(.ComboBoxItems, "Disable", "0", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "Enable", "1", IncrementComboIndex(False, False))

            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        With tmpCommandItemCollection
            ReDim Preserve .Item(CurrentItemIndex)
            .Item(CurrentItemIndex) = tmpCommandItem
        End With
        '----------------------------------------------
        Dim helpItem As MyCommandItem
        ' Help is appended last and takes the highest index and position.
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

        ' Count is the last index plus one: items 0 to 5 give 6.
        Return tmpCommandItemCollection

    End Function
End Module
