''' <summary>
''' Builds the item list for an export command. It holds a required, auto-quoted file name picked
''' through a save-file browse dialog, then the Help item. Each item goes into the next array slot,
''' with its Index equal to that slot.
''' </summary>
Module Advfirewall_Export
    Public Function InitializeAdvfirewallExportData() As MyCommandItemCollection
        InitializeAdvfirewallExportData = Nothing
        With InitializeAdvfirewallExportData
            ' Every item is read; positions run File Name 5 and Help 6, and Count ends at 2.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim newItem As MyCommandItem = Nothing
            ' Both counters are raised before each item, so starting them one below the first
            ' value keeps each Index equal to its array slot.
            Dim itemIndex As Integer = -1
            Dim synPosition As Integer = 4
            '+++++++++
            newItem = InitializeMyCommandItem()
            itemIndex += 1 : synPosition += 1
            newItem.Index = itemIndex
            ' No Switch is set here, unlike the other items; the value comes from the FileSave
            ' browse dialog.
            newItem.DisplayName = "File Name"
            newItem.InputControlType = InputControlTypeEnum.TextBox
            newItem.BrowseDialogType = Declarations.BrowseDialogTypeStruct.FileSave
            newItem.IsRequired = True
            newItem.AutoQuote = True
            newItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            newItem.SyntaxPosition = synPosition
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex) = newItem
            '+++++++++
            Dim helpItem As MyCommandItem = Nothing
            itemIndex += 1 : synPosition += 1
            helpItem.Index = itemIndex
            helpItem.DisplayName = "Help"
            helpItem.Switch = "?"
            helpItem.ExecuteOnDBLClick = True
            helpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            helpItem.IsHelpItem = True
            helpItem.SyntaxPosition = synPosition
            ReDim Preserve .Item(itemIndex)
            .Item(itemIndex) = helpItem
            '+++++++++
            .Count = itemIndex + 1
        End With
    End Function
End Module
