''' <summary>
''' Builds the option list for a netsh compartment-setting command. The list has a required
''' compartment ID text entry, an optional default hop limit entry, a two-choice store entry and a
''' help entry last. Each entry goes into the next slot of the returned collection's Item array,
''' with Index equal to that slot and SyntaxPosition one higher than the entry before it, starting
''' from 6.
''' </summary>
Module Interface_IP_Set_Compartment

#Region "Netsh Interface IP Set Compartment"

    Public Function InitializeNetshInterfaceIPSetCompartmentData() As MyCommandItemCollection
        Dim tempItem As New MyCommandItem
        ' Assigning to the function name creates the result object. The With block fills it, and
        ' it is returned on exit without an explicit Return.
        InitializeNetshInterfaceIPSetCompartmentData = New MyCommandItemCollection
        With InitializeNetshInterfaceIPSetCompartmentData
            'Used to populate an collection, so you can have multiple objects of the same type displayed in the options area.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            ' The two counters advance together. arrItemCount starts one below the first index, so
            ' the first increment gives 0, and syntaxPos starts at 5, so the first entry gets
            ' position 6. The four entries here end with indices 0 to 3 and positions 6 to 9.
            Dim arrItemCount As Integer = -1
            Dim syntaxPos As Integer = 5

            tempItem = InitializeMyCommandItem()
            arrItemCount = arrItemCount + 1
            syntaxPos = syntaxPos + 1
            tempItem.DisplayName = "Compartment ID"
            tempItem.Switch = "compartment="
            tempItem.Index = arrItemCount
            tempItem.InputControlType = InputControlTypeEnum.TextBox '"Textbox"
            tempItem.IsRequired = True
            tempItem.ConcatenateTextValueToPrevText = True
            tempItem.AutoQuote = True
            tempItem.SyntaxPosition = syntaxPos
            tempItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' ReDim Preserve grows the array by one slot and keeps the entries already stored,
            ' where a plain ReDim would wipe them.
            ReDim Preserve .Item(arrItemCount)
            .Item(arrItemCount) = tempItem

            tempItem = InitializeMyCommandItem()
            arrItemCount = arrItemCount + 1
            syntaxPos = syntaxPos + 1
            tempItem.DisplayName = "Default Hop Limit"
            tempItem.Switch = "defaultcurhoplimit="
            tempItem.Index = arrItemCount
            tempItem.InputControlType = InputControlTypeEnum.TextBox
            tempItem.ConcatenateTextValueToPrevText = True
            tempItem.AutoQuote = True
            tempItem.SyntaxPosition = syntaxPos
            tempItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ReDim Preserve .Item(arrItemCount)
            .Item(arrItemCount) = tempItem

            tempItem = InitializeMyCommandItem()
            arrItemCount = arrItemCount + 1
            syntaxPos = syntaxPos + 1
            tempItem.Index = arrItemCount
            tempItem.DisplayName = "Store"
            tempItem.Switch = "store="
            tempItem.InputControlType = InputControlTypeEnum.TextAndComboBox
            ' An upper bound of 1 gives two slots, indices 0 and 1, which matches the Count of 2
            ' set next.
            tempItem.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            tempItem.ComboBoxItems.Count = 2
            ' After this first call, every DisplayName and Switch assignment below takes its slot
            ' from IncrementComboIndex. Keep each label line directly followed by its switch line,
            ' in this order.
            IncrementComboIndex(True, True)
            tempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Setting will disappear on next boot"
            tempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "active"
            tempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Setting will be persistent "
            tempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "persistent"
            tempItem.ConcatenateTextValueToPrevText = True
            tempItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tempItem.SyntaxPosition = syntaxPos
            ReDim Preserve .Item(arrItemCount)
            .Item(arrItemCount) = tempItem

            Dim HelpData As New MyCommandItem
            arrItemCount = arrItemCount + 1
            syntaxPos = syntaxPos + 1
            HelpData.Index = arrItemCount
            HelpData.DisplayName = "Help"
            HelpData.Switch = "/?"
            HelpData.ExecuteOnDBLClick = True
            HelpData.PermanentBgColor = globalHelpItemBackgroundColoR_
            HelpData.IsHelpItem = True
            HelpData.SyntaxPosition = syntaxPos
            ReDim Preserve .Item(arrItemCount)
            .Item(arrItemCount) = HelpData

            ' With the last index at 3, Count becomes 4, one more than the highest used index.
            .Count = arrItemCount + 1 'Help :?
        End With
    End Function


#End Region
End Module
