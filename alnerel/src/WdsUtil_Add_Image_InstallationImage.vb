''' <summary>
''' Builds the leaf collection for adding an installation image. It has the boot image leaf's
''' progress, verbose, image file, server, image type and skip-verify entries, with
''' "/imagetype:install" as the fixed type. It adds image group, single image, name, description,
''' new file name and unattend file text boxes, and closes with a help item. Each entry is filled in
''' a fresh MyCommandItem and copied into a slot that ReDim Preserve adds. The collection is marked
''' as an end of branch with ExtractDataOfSelectedItemOnly off, and its positions come from a local
''' counter seeded from the shared globalNextSyntaxPosition_.
''' </summary>
Module WdsUtil_Add_Image_InstallationImage

    Public Function InitializeWdsUtilAddImageInstallationImageData() As MyCommandItemCollection
        With InitializeWdsUtilAddImageInstallationImageData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True

            .CurrentlySelectedItemIndex = -1
            Dim cmdItem As MyCommandItem = Nothing
            Dim index As Integer = -1

            ' The parent rewound the counter to its base just before this call, so this leaf gets
            ' the same base as the boot image leaf. With the parent at 14, the base is 15, and the
            ' entries from the image file on get 18 through 28.
            globalNextSyntaxPosition_ += 1
            Dim preCurrentGlobalSyntaxPosition As Integer = globalNextSyntaxPosition_
            Dim postCurrentGlobalSyntaxPosition As Integer = preCurrentGlobalSyntaxPosition
            ' Basic Options

            cmdItem = InitializeMyCommandItem()
            index += 1
            postCurrentGlobalSyntaxPosition += 1
            cmdItem.Index = index
            cmdItem.DisplayName = "Display progress status"
            cmdItem.Switch = "/progress"
            cmdItem.SharedValuesGroupIndex = 65 '  common tag
            cmdItem.InputControlType = InputControlTypeEnum.CheckBox
            cmdItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            ' Progress and verbose keep fixed positions 2 and 3 in every leaf, while the counter
            ' still steps past both.
            cmdItem.SyntaxPosition = 2

            ReDim Preserve .Item(index)
            .Item(index) = cmdItem

            cmdItem = InitializeMyCommandItem()
            index += 1
            postCurrentGlobalSyntaxPosition += 1
            cmdItem.Index = index
            cmdItem.DisplayName = "Display verbose output"
            cmdItem.Switch = "/verbose"
            ' Tag 66 pairs this verbose box with the verbose boxes of the sibling leaves, as tag
            ' 65 does for progress.
            cmdItem.SharedValuesGroupIndex = 66 '  common tag
            cmdItem.InputControlType = InputControlTypeEnum.CheckBox
            cmdItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            cmdItem.SyntaxPosition = 3

            ReDim Preserve .Item(index)
            .Item(index) = cmdItem


            cmdItem = InitializeMyCommandItem()
            index += 1
            postCurrentGlobalSyntaxPosition += 1
            cmdItem.Index = index
            cmdItem.DisplayName = "windows Image File name"
            cmdItem.Switch = "/imagefile:"
            cmdItem.InputControlType = InputControlTypeEnum.TextBox
            ' FileOpen adds a browse dialog to the text box. The filter below limits it to .wim
            ' files in the usual "description|pattern" form.
            cmdItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            ' The image file is the only text entry marked required in this leaf. Every other text
            ' box may stay empty.
            cmdItem.IsRequired = True
            cmdItem.AutoQuote = True
            cmdItem.FileFilterString = "Windows Image  files(*.wim)|*.wim"
            cmdItem.ConcatenateTextValueToPrevText = True
            cmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            cmdItem.SyntaxPosition = postCurrentGlobalSyntaxPosition

            ReDim Preserve .Item(index)
            .Item(index) = cmdItem


            cmdItem = InitializeMyCommandItem()
            index += 1
            postCurrentGlobalSyntaxPosition += 1
            cmdItem.Index = index
            cmdItem.DisplayName = "server name"
            cmdItem.Switch = "/server:"
            ' This server item carries the same tag 67 as the server entries in the other leaves.
            cmdItem.SharedValuesGroupIndex = 67 '  common tag
            cmdItem.InputControlType = InputControlTypeEnum.TextBox
            cmdItem.AutoQuote = True
            cmdItem.ConcatenateTextValueToPrevText = True
            cmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            cmdItem.SyntaxPosition = postCurrentGlobalSyntaxPosition

            ReDim Preserve .Item(index)
            .Item(index) = cmdItem


            cmdItem = InitializeMyCommandItem()
            index += 1
            postCurrentGlobalSyntaxPosition += 1
            cmdItem.Index = index
            cmdItem.DisplayName = "Image Type"
            ' This is the only entry that differs in kind from the boot image leaf. Its value is
            ' part of the switch, so nothing is joined to it.
            cmdItem.Switch = "/imagetype:install"
            cmdItem.InputControlType = InputControlTypeEnum.CheckBox
            ' The type is read-only, required and pre-checked, so the install image type switch
            ' starts on. It sits at base plus 5, position 20 when the base is 15.
            cmdItem.IsReadOnly = True
            cmdItem.IsRequired = True
            cmdItem.IsChecked = True
            cmdItem.IsCheckedInListview = True
            cmdItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            cmdItem.SyntaxPosition = postCurrentGlobalSyntaxPosition

            ReDim Preserve .Item(index)
            .Item(index) = cmdItem

            cmdItem = InitializeMyCommandItem()
            index += 1
            postCurrentGlobalSyntaxPosition += 1
            cmdItem.Index = index
            ' Skip verify has no shared tag, so its checked state stays local to this leaf.
            cmdItem.DisplayName = "skip integrity verification"
            cmdItem.Switch = "/skipverify"
            cmdItem.InputControlType = InputControlTypeEnum.CheckBox
            cmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            cmdItem.SyntaxPosition = postCurrentGlobalSyntaxPosition

            ReDim Preserve .Item(index)
            .Item(index) = cmdItem


            cmdItem = InitializeMyCommandItem()
            index += 1
            postCurrentGlobalSyntaxPosition += 1
            cmdItem.Index = index
            cmdItem.DisplayName = "Image Group name"
            ' This is the same switch as in the image group leaf, but here it is optional rather
            ' than required. It lands at base plus 7, position 22 when the base is 15.
            cmdItem.Switch = "/imagegroup:"
            cmdItem.InputControlType = InputControlTypeEnum.TextBox
            cmdItem.AutoQuote = True
            cmdItem.ConcatenateTextValueToPrevText = True
            cmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            cmdItem.SyntaxPosition = postCurrentGlobalSyntaxPosition

            ReDim Preserve .Item(index)
            .Item(index) = cmdItem


            cmdItem = InitializeMyCommandItem()
            index += 1
            postCurrentGlobalSyntaxPosition += 1
            cmdItem.Index = index
            cmdItem.DisplayName = "Single Image name"
            ' Like the other text boxes here, the value is quoted and joined straight after the
            ' colon of the switch.
            cmdItem.Switch = "/singleimage:"
            cmdItem.InputControlType = InputControlTypeEnum.TextBox
            cmdItem.AutoQuote = True
            cmdItem.ConcatenateTextValueToPrevText = True
            cmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            cmdItem.SyntaxPosition = postCurrentGlobalSyntaxPosition

            ReDim Preserve .Item(index)
            .Item(index) = cmdItem

            cmdItem = InitializeMyCommandItem()
            index += 1
            postCurrentGlobalSyntaxPosition += 1
            cmdItem.Index = index
            cmdItem.DisplayName = "Image name"
            ' Name and description take base plus 9 and plus 10, positions 24 and 25 with a base
            ' of 15.
            cmdItem.Switch = "/name:"
            cmdItem.InputControlType = InputControlTypeEnum.TextBox
            cmdItem.AutoQuote = True
            cmdItem.ConcatenateTextValueToPrevText = True
            cmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            cmdItem.SyntaxPosition = postCurrentGlobalSyntaxPosition

            ReDim Preserve .Item(index)
            .Item(index) = cmdItem

            cmdItem = InitializeMyCommandItem()
            index += 1
            postCurrentGlobalSyntaxPosition += 1
            cmdItem.Index = index
            cmdItem.DisplayName = "Image description"
            cmdItem.Switch = "/description:"
            cmdItem.InputControlType = InputControlTypeEnum.TextBox
            cmdItem.AutoQuote = True
            cmdItem.ConcatenateTextValueToPrevText = True
            cmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            cmdItem.SyntaxPosition = postCurrentGlobalSyntaxPosition

            ReDim Preserve .Item(index)
            .Item(index) = cmdItem


            cmdItem = InitializeMyCommandItem()
            index += 1
            postCurrentGlobalSyntaxPosition += 1
            cmdItem.Index = index
            cmdItem.DisplayName = "new file name"
            ' The new file name has no browse dialog, unlike the image file and unattend file
            ' entries.
            cmdItem.Switch = "/filename:"
            cmdItem.InputControlType = InputControlTypeEnum.TextBox
            cmdItem.AutoQuote = True
            cmdItem.ConcatenateTextValueToPrevText = True
            cmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            cmdItem.SyntaxPosition = postCurrentGlobalSyntaxPosition

            ReDim Preserve .Item(index)
            .Item(index) = cmdItem

            cmdItem = InitializeMyCommandItem()
            index += 1
            postCurrentGlobalSyntaxPosition += 1
            cmdItem.Index = index
            cmdItem.DisplayName = "Unattend File path"
            cmdItem.Switch = "/unattendfile:"
            cmdItem.InputControlType = InputControlTypeEnum.TextBox
            ' This entry has a file-open browser but sets no FileFilterString, so its dialog gets
            ' no filter from this code.
            cmdItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            cmdItem.AutoQuote = True
            cmdItem.ConcatenateTextValueToPrevText = True
            cmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            cmdItem.SyntaxPosition = postCurrentGlobalSyntaxPosition

            ReDim Preserve .Item(index)
            .Item(index) = cmdItem

            ' The help item is made with New instead of InitializeMyCommandItem, so it gets only
            ' the type's defaults plus these fields. It takes the last position, base plus 13 (28
            ' when the base is 15).
            Dim helpItem As New MyCommandItem
            index += 1
            postCurrentGlobalSyntaxPosition += 1
            helpItem.Index = index
            helpItem.DisplayName = "Help"
            helpItem.Switch = "/?"
            helpItem.ExecuteOnDBLClick = True
            helpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            helpItem.IsHelpItem = True
            helpItem.SyntaxPosition = postCurrentGlobalSyntaxPosition

            ReDim Preserve .Item(index)
            .Item(index) = helpItem

            ' Thirteen entries, index 0 to 12, give a Count of 13, which matches the size left by
            ' the last ReDim Preserve.
            .Count = index + 1
        End With
    End Function

End Module
