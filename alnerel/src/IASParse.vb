''' <summary>
''' Builds the IASParse option list by appending items with running counters, in the same way as the
''' growing-array builders. The list holds a file name tied to the "-f:" switch, a checkbox to send
''' output to the screen, and a help item that uses "-?". Count is derived at the end from the final
''' index.
''' </summary>
Module IASParse

    Function InitializeIASParseData() As MyCommandItemCollection
        InitializeIASParseData.ExtractDataOfSelectedItemOnly = False
        InitializeIASParseData.IsEndOfBranch = True
        InitializeIASParseData.CurrentlySelectedItemIndex = -1
        With InitializeIASParseData
            Dim AnItem As MyCommandItem

            ' Both counters are bumped before use, so the items get indices 0, 1 and 2 and syntax
            ' positions 3, 4 and 5.
            Dim lvarItemIndex As Integer = -1
            Dim lvarItemSyntaxPosition As Integer = 2
            '-f:
            '*******************************ITEM 1
            AnItem = Functions.InitializeMyCommandItem
            lvarItemIndex = lvarItemIndex + 1
            lvarItemSyntaxPosition = lvarItemSyntaxPosition + 1

            AnItem.Index = lvarItemIndex
            AnItem.DisplayName = "File Name"
            AnItem.Switch = "-f:"
            AnItem.InputControlType = alnerel.InputControlTypeEnum.TextBox
            AnItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            AnItem.AutoQuote = True
            ' This item is marked to concatenate its text value onto the preceding text, which
            ' fits a switch that ends in a colon, such as "-f:".
            AnItem.ConcatenateTextValueToPrevText = True

            AnItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            AnItem.SyntaxPosition = lvarItemSyntaxPosition
            ' ReDim Preserve extends the array by one slot each time and keeps the items already
            ' placed.
            ReDim Preserve .Item(lvarItemIndex)
            .Item(lvarItemIndex) = AnItem

            '-p
            '*******************************ITEM 2
            AnItem = Functions.InitializeMyCommandItem
            lvarItemIndex = lvarItemIndex + 1
            lvarItemSyntaxPosition = lvarItemSyntaxPosition + 1

            AnItem.Index = lvarItemIndex
            AnItem.DisplayName = "Send Output Directly To Screen "
            AnItem.Switch = "-p"
            AnItem.InputControlType = alnerel.InputControlTypeEnum.CheckBox

            AnItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            AnItem.SyntaxPosition = lvarItemSyntaxPosition
            ReDim Preserve .Item(lvarItemIndex)
            .Item(lvarItemIndex) = AnItem

            Dim HelpItem As MyCommandItem
            With HelpItem
                lvarItemIndex = lvarItemIndex + 1
                lvarItemSyntaxPosition = lvarItemSyntaxPosition + 1

                .Index = lvarItemIndex
                .DisplayName = "Help"
                ' This command's help switch is written with a dash, matching its other switches,
                ' rather than the "/?" used by the other builders.
                .Switch = "-?"


                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = lvarItemSyntaxPosition


            End With
            ReDim Preserve .Item(lvarItemIndex)
            .Item(lvarItemIndex) = HelpItem

            ' With the last index at 2, Count becomes 3, the length of the array built above.
            .Count = lvarItemIndex + 1
        End With
    End Function


End Module
