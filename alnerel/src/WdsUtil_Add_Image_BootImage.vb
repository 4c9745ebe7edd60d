''' <summary>
''' Builds the leaf collection for adding a boot image: progress and verbose check boxes, a required
''' image file with a file-open browser, an optional server, a fixed boot image type, a skip-verify
''' check box, name and description text boxes, and a help item. Each entry is filled in a fresh
''' MyCommandItem and copied into a slot that ReDim Preserve adds. The collection is marked as an
''' end of branch with ExtractDataOfSelectedItemOnly off. Positions after the first two come from a
''' local counter seeded from globalNextSyntaxPosition_.
''' </summary>
Module WdsUtil_Add_Image_BootImage

    Public Function InitializeWdsUtilAddImageBootImageData() As MyCommandItemCollection
        With InitializeWdsUtilAddImageBootImageData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True

            .CurrentlySelectedItemIndex = -1
            Dim cmdItem As MyCommandItem = Nothing
            Dim index As Integer = -1

            ' The parent rewound the counter to its own base before this call, so this step gives
            ' the same base the install image leaf gets. With the parent at 14, the base is 15
            ' here.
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
            ' This is a fixed position, not taken from the counter. The counter has still moved
            ' on, to base plus 1.
            cmdItem.SyntaxPosition = 2

            ReDim Preserve .Item(index)
            .Item(index) = cmdItem

            cmdItem = InitializeMyCommandItem()
            index += 1
            postCurrentGlobalSyntaxPosition += 1
            cmdItem.Index = index
            cmdItem.DisplayName = "Display verbose output"
            cmdItem.Switch = "/verbose"
            cmdItem.SharedValuesGroupIndex = 66 '  common tag
            cmdItem.InputControlType = InputControlTypeEnum.CheckBox
            cmdItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            ' After this item the counter stands at base plus 2, so the image file below gets base
            ' plus 3 (18 when the base is 15).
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
            ' FileOpen gives this text box a browse dialog for picking an existing file.
            cmdItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            cmdItem.IsRequired = True
            cmdItem.AutoQuote = True
            ' The filter uses the usual "description|pattern" pair of file dialogs, so only .wim
            ' files are listed.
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
            ' This shares tag 67 with the server items of the image group and install image
            ' leaves.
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
            cmdItem.DisplayName = "ImageType"
            ' The switch already carries its value, so no text is joined to it.
            cmdItem.Switch = "/imagetype:boot"
            cmdItem.InputControlType = InputControlTypeEnum.CheckBox
            ' The image type is marked read-only and required and starts checked in both the item
            ' and the list view. This leaf's command therefore starts with "/imagetype:boot"
            ' turned on.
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
            cmdItem.DisplayName = "skip integrity verification"
            ' This is a plain check box with no shared tag, so its state belongs to this leaf
            ' only.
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
            cmdItem.DisplayName = "Image name"
            ' Name and description both add their quoted text right after the switch's colon.
            ' Neither one is required.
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

            ' The help item is made with New, so it gets the type's defaults rather than those of
            ' InitializeMyCommandItem. With a base of 15 it lands on position 24, the last one.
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

            ' Nine entries, index 0 to 8, give a Count of 9.
            .Count = index + 1
        End With
    End Function

End Module
