''' <summary>
''' Builds the leaf parameter list for deleting a binding filter: three required, auto-quoted text
''' boxes (npi=, client=, provider=), an optional store= combo box with active and persistent
''' choices, and a Help entry. IsEndOfBranch marks the collection as having no deeper level, and
''' ExtractDataOfSelectedItemOnly is False here, unlike the menu levels above it. Each parameter is
''' built in the scratch item itm, which is reset from Functions.InitializeMyCommandItem first and
''' then stored at index c; the Help entry is built separately in itm1.
''' </summary>
Module NetIO_Delete_BindingFilter
    Public Function InitializeNetshNetIODeleteBindingFilterData() As MyCommandItemCollection
        Dim itm1 As New MyCommandItem
        With InitializeNetshNetIODeleteBindingFilterData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim itm As New MyCommandItem
            Dim c As Integer = -1
            ' sp starts at the parent's position 4 and is incremented before each item, so npi=
            ' gets 5, client= 6, provider= 7, store= 8 and Help 9, giving each parameter its own
            ' position after the bindingfilter word.
            Dim sp As Integer = 4

            itm = Functions.InitializeMyCommandItem
            c += 1
            sp += 1
            With itm
                .Index = c
                .DisplayName = "NPI (GUID/Name)"
                .Switch = "npi="
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = sp
            End With
            ReDim Preserve .Item(c)
            .Item(c) = itm

            itm = Functions.InitializeMyCommandItem
            c += 1
            sp += 1
            With itm
                .Index = c
                .DisplayName = "Client (GUID/Name)"
                .Switch = "client="
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = sp
            End With
            ReDim Preserve .Item(c)
            .Item(c) = itm

            itm = Functions.InitializeMyCommandItem
            c += 1
            sp += 1
            With itm
                .Index = c
                .DisplayName = "Provider (GUID/Name)"
                .Switch = "provider="
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = sp
            End With
            ReDim Preserve .Item(c)
            .Item(c) = itm

            itm = Functions.InitializeMyCommandItem
            c += 1
            sp += 1
            With itm
                .Index = c
                .DisplayName = "Store"
                .Switch = "store="
                .InputControlType = InputControlTypeEnum.ComboBox
                ' ReDim with upper bound 1 makes two slots, 0 and 1, matching Count = 2 for the
                ' two choices below.
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Count = 2
                ' IncrementComboIndex supplies the slot index for each DisplayName and Switch
                ' write below; it is called once with (True, True) before them and then once per
                ' write.
                IncrementComboIndex(True, True)
                .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Deletion only lasts until next boot"
                .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "active"
                .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Deletion will be persistent (Default) "
                .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "persistent"
                ' Unlike the three text boxes, store= is not set IsRequired or AutoQuote here.
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = sp
            End With
            ReDim Preserve .Item(c)
            .Item(c) = itm

            With itm1
                c += 1
                sp += 1
                .Index = c
                .DisplayName = "Help"
                .Switch = "?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = sp
            End With
            ReDim Preserve .Item(c)
            .Item(c) = itm1

            .Count = c + 1
        End With
    End Function
End Module
