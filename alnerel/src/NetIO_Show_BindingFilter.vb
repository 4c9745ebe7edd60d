''' <summary>
''' Builds the leaf parameter list under the show bindingfilters entry: one optional store= combo
''' box offering active or persistent, followed by a Help entry. It follows the same pattern as the
''' delete binding-filter builder, with IsEndOfBranch set and ExtractDataOfSelectedItemOnly False
''' for a parameter level.
''' </summary>
Module NetIO_Show_BindingFilter
    Public Function InitializeNetshNetIOShowBindingFilterData() As MyCommandItemCollection
        Dim itm1 As New MyCommandItem
        With InitializeNetshNetIOShowBindingFilterData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim itm As New MyCommandItem
            Dim c As Integer = -1
            ' sp is raised before each item from the parent's 4, giving store= position 5 and Help
            ' 6.
            Dim sp As Integer = 4

            itm = Functions.InitializeMyCommandItem
            c += 1
            sp += 1
            With itm
                .Index = c
                .DisplayName = "Store"
                .Switch = "store="
                .InputControlType = InputControlTypeEnum.ComboBox
                ' Two slots (upper bound 1) for the two choices, matching Count = 2; the display
                ' text marks active as the default.
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Count = 2
                IncrementComboIndex(True, True)
                .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Show filters in the stack (default)"
                .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "active"
                .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Show persistent filters."
                .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "persistent"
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
