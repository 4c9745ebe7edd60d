''' <summary>
''' Builds the option list for the RIP dump command. It has an optional output file entry and a help
''' entry. The output entry uses the "&gt;" switch with a file-save browse dialog and AutoQuote. It
''' is the only option in these leaves without IsRequired or ConcatenateTextValueToPrevText.
''' </summary>
Friend Module Routing_IP_RIP_Dump
    Public Function InitializeNetshRoutingIPRIPDumpData() As MyCommandItemCollection

        With InitializeNetshRoutingIPRIPDumpData
            .Count = 2
            ' Count 2 gives slots 0 and 1.
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim ItemListCounter As Integer
            Dim temp_item1 As MyCommandItem

            'Item 1
            ItemListCounter = 0
            temp_item1 = Nothing
            temp_item1.Index = ItemListCounter
            temp_item1.DisplayName = "Output To File"
            ' The switch is ">", not a name= style key. IsRequired is left at its default, so the
            ' entry can stay empty.
            temp_item1.Switch = ">"
            temp_item1.InputControlType = InputControlTypeEnum.TextBox
            temp_item1.BrowseDialogType = BrowseDialogTypeStruct.FileSave
            temp_item1.AutoQuote = True
            temp_item1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            temp_item1.SyntaxPosition = ItemListCounter + SyntaxModifier
            .Item(ItemListCounter) = temp_item1

            'Item 2
            ItemListCounter = 1
            ' The reset comes before the help fields are set, so nothing from the output-file item
            ' carries over.
            temp_item1 = Nothing

            'Help
            temp_item1.Index = ItemListCounter
            temp_item1.DisplayName = HelpItemDisplayName
            temp_item1.Switch = HelpItemSwitch
            temp_item1.ExecuteOnDBLClick = True
            temp_item1.PermanentBgColor = globalHelpItemBackgroundColoR_
            temp_item1.IsHelpItem = True
            ' 1 + 7 = 8.
            temp_item1.SyntaxPosition = ItemListCounter + SyntaxModifier
            .Item(ItemListCounter) = temp_item1
        End With
    End Function
End Module
