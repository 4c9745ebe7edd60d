' Builds the option list for the export-image command and returns it as a MyCommandItemCollection
' that ends a branch. Options are appended in order to the Item array, with each Index equal to
' its slot. Syntax positions are taken from a local dy copied once from the shared
' globalNextSyntaxPosition_ counter, which itself rises by one. The image-type choice is tied to
' several later options through their dependency policy strings, and a help item closes the list
' before Count is set.
Option Explicit On
Imports System.Diagnostics



Module WdsUti_ExportImage 'ok


    Function InitializeWdsUtiExportImageData() As MyCommandItemCollection
        'Exports an image file from a .wim or .vhd file. This command creates a Windows Image (.wim) file from a Virtual Hard Disk (VHD) file.

        With InitializeWdsUtiExportImageData
            ' All items contribute data, not just the selected one. A selected index of -1 means
            ' nothing is selected at first.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim i As MyCommandItem
            ' j starts at -1 so the first increment yields index 0. After each append it is the
            ' index of the last item stored.
            Dim j As Integer = -1
            ' The shared counter goes up by one and is copied into dy. It is not updated again, so
            ' later builders see it just one above its value on entry.
            globalNextSyntaxPosition_ += 1
            With InitializeWdsUtiExportImageData

                Dim dy As Integer
                dy = globalNextSyntaxPosition_


                i = InitializeMyCommandItem()
                j += 1  'need to increment command items
                ' Example: with the counter at 5 on entry, dy starts at 6 and the check boxes
                ' raise it to 8. Image name gets 9, server 10, image type 11, and so on: the two
                ' overwrite items get 18 and 19, and Help gets 20.
                dy += 1

                i.Index = j
                i.DisplayName = "Display progress status"
                i.Switch = "/progress"
                ' The progress and verbose items use groups 65 and 66, the same as in the
                ' add-device collection.
                i.SharedValuesGroupIndex = 65

                i.InputControlType = InputControlTypeEnum.CheckBox
                i.PermanentBgColor = globalItemGroup_3_BackgroundColoR_

                ' The check boxes keep fixed positions 2 and 3 even though dy still advances for
                ' them.
                i.SyntaxPosition = 2

                ' ReDim Preserve extends Item by one slot and keeps the earlier items, so the slot
                ' number and Index stay equal.
                ReDim Preserve .Item(j)
                .Item(j) = i

                i = InitializeMyCommandItem()
                j += 1  'need to increment command items
                dy += 1

                i.Index = j
                i.DisplayName = "Display verbose output"
                i.Switch = "/verbose"
                i.SharedValuesGroupIndex = 66

                i.InputControlType = InputControlTypeEnum.CheckBox
                i.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                i.SyntaxPosition = 3
                ReDim Preserve .Item(j)
                .Item(j) = i


                i = InitializeMyCommandItem()
                j += 1  'need to increment command items
                dy += 1


                i.Index = j
                i.DisplayName = "Image name "

                i.Switch = "/image:"

                i.InputControlType = InputControlTypeEnum.TextBox 'textbox

                ' Image name, image type and the destination path are the only options flagged
                ' IsRequired here.
                i.IsRequired = True
                i.AutoQuote = True
                i.ConcatenateTextValueToPrevText = True
                i.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                i.SyntaxPosition = dy
                ReDim Preserve .Item(j)
                .Item(j) = i

                i = InitializeMyCommandItem()
                j += 1  'need to increment command items
                dy += 1


                i.Index = j
                i.DisplayName = "server name "

                i.Switch = "/server:"

                ' Server is the only text option here with a shared-values group, 67.
                i.SharedValuesGroupIndex = 67
                i.InputControlType = InputControlTypeEnum.TextBox 'textbox

                i.AutoQuote = True
                i.ConcatenateTextValueToPrevText = True
                i.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                i.SyntaxPosition = dy
                ReDim Preserve .Item(j)
                .Item(j) = i

                i = InitializeMyCommandItem()
                j += 1  'need to increment command items
                dy += 1

                i.Index = j
                i.DisplayName = "Image Type"
                i.Switch = "/imagetype:"

                i.InputControlType = InputControlTypeEnum.TextAndComboBox
                ' Image type is required and decides which later options apply. Architecture and
                ' the first overwrite name /imagetype:boot in their dependency policy, while image
                ' group and the second overwrite name /imagetype:install.
                i.IsRequired = True
                'add entries to i.ComboBox item array
                IncrementComboIndex(True, True)
                SetComboBoxData(i.ComboBoxItems, "boot image", "boot", IncrementComboIndex())
                SetComboBoxData(i.ComboBoxItems, "installation image", "install", IncrementComboIndex())
                i.ConcatenateTextValueToPrevText = True
                i.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                i.SyntaxPosition = dy
                ReDim Preserve .Item(j)
                .Item(j) = i

                i = InitializeMyCommandItem()
                j += 1  'need to increment command items
                dy += 1

                i.Index = j
                i.DisplayName = "Image Architecture"
                i.Switch = "/architecture:"

                ' The dependency policy string is used exactly as written. The items tied to a
                ' boot image share this same string, while the install-tied items each use their
                ' own.
                i.DependencyPolicies = "/imagetype:boot^13~2"

                i.InputControlType = InputControlTypeEnum.TextAndComboBox
                'add entries to i.ComboBox item array
                IncrementComboIndex(True, True)
                ' Three architecture entries, each with a lower-case token.
                SetComboBoxData(i.ComboBoxItems, "x86", "x86", IncrementComboIndex())
                SetComboBoxData(i.ComboBoxItems, "IA64", "ia64", IncrementComboIndex())
                SetComboBoxData(i.ComboBoxItems, "x64", "x64", IncrementComboIndex())
                i.ConcatenateTextValueToPrevText = True
                i.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                i.SyntaxPosition = dy
                ReDim Preserve .Item(j)
                .Item(j) = i

                i = InitializeMyCommandItem()
                j += 1  'need to increment command items
                dy += 1

                i.Index = j
                i.DisplayName = "Image Group name "
                i.Switch = "/imagegroup:"

                i.DependencyPolicies = "/imagetype:install^12~2"

                i.InputControlType = InputControlTypeEnum.TextBox 'textbox

                i.AutoQuote = True
                i.ConcatenateTextValueToPrevText = True
                i.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                i.SyntaxPosition = dy
                ReDim Preserve .Item(j)
                .Item(j) = i

                i = InitializeMyCommandItem()
                j += 1  'need to increment command items
                dy += 1

                i.Index = j
                i.DisplayName = "image file name"
                i.Switch = "/filename:"

                i.InputControlType = InputControlTypeEnum.TextBox 'textbox
                ' A file-open browse dialog is attached for choosing the source image file.
                i.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
                i.AutoQuote = True
                i.ConcatenateTextValueToPrevText = True
                i.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                i.SyntaxPosition = dy
                ReDim Preserve .Item(j)
                .Item(j) = i

                i = InitializeMyCommandItem()
                j += 1  'need to increment command items
                dy += 1

                i.Index = j
                i.DisplayName = "Destination image File path and name"
                ' This switch holds two tokens, /destinationimage and /filepath:, so the chosen
                ' path is joined after both. It uses a save dialog rather than an open dialog.
                i.Switch = "/destinationimage /filepath:"

                i.InputControlType = InputControlTypeEnum.TextBox 'textbox
                i.BrowseDialogType = BrowseDialogTypeStruct.FileSave
                i.IsRequired = True
                i.AutoQuote = True
                i.ConcatenateTextValueToPrevText = True
                i.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                i.SyntaxPosition = dy
                ReDim Preserve .Item(j)
                .Item(j) = i

                i = InitializeMyCommandItem()
                j += 1  'need to increment command items
                dy += 1


                i.Index = j
                i.DisplayName = "Destination image display name "

                ' Name and description are free text with AutoQuote, and they are not required.
                i.Switch = "/name:"

                i.InputControlType = InputControlTypeEnum.TextBox 'textbox

                i.AutoQuote = True
                i.ConcatenateTextValueToPrevText = True
                i.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                i.SyntaxPosition = dy
                ReDim Preserve .Item(j)
                .Item(j) = i

                i = InitializeMyCommandItem()
                j += 1  'need to increment command items
                dy += 1


                i.Index = j
                i.DisplayName = "Destination image Description "

                i.Switch = "/description:"

                i.InputControlType = InputControlTypeEnum.TextBox 'textbox

                i.AutoQuote = True
                i.ConcatenateTextValueToPrevText = True
                i.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                i.SyntaxPosition = dy
                ReDim Preserve .Item(j)
                .Item(j) = i


                i = InitializeMyCommandItem()
                j += 1  'need to increment command items
                dy += 1

                i.Index = j
                ' Two items share the display name and the /overwrite: switch. This one, tied to a
                ' boot image, offers only yes and no.
                i.DisplayName = "overwrite"
                i.Switch = "/overwrite:"
                i.DependencyPolicies = "/imagetype:boot^13~2"
                i.InputControlType = InputControlTypeEnum.TextAndComboBox
                'add entries to i.ComboBox item array
                IncrementComboIndex(True, True)
                SetComboBoxData(i.ComboBoxItems, "yes", "yes", IncrementComboIndex())
                SetComboBoxData(i.ComboBoxItems, "no", "no", IncrementComboIndex())
                i.ConcatenateTextValueToPrevText = True
                i.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                i.SyntaxPosition = dy
                ReDim Preserve .Item(j)
                .Item(j) = i

                i = InitializeMyCommandItem()
                j += 1  'need to increment command items
                dy += 1

                i.Index = j
                ' This overwrite item is tied to an install image and adds a third entry, append.
                ' It still takes its own dy position, one after the boot variant.
                i.DisplayName = "overwrite"
                i.Switch = "/overwrite:"
                i.DependencyPolicies = "/imagetype:install^1~2"
                i.InputControlType = InputControlTypeEnum.TextAndComboBox
                'add entries to i.ComboBox item array
                IncrementComboIndex(True, True)
                SetComboBoxData(i.ComboBoxItems, "yes", "yes", IncrementComboIndex())
                SetComboBoxData(i.ComboBoxItems, "no", "no", IncrementComboIndex())
                SetComboBoxData(i.ComboBoxItems, "append", "append", IncrementComboIndex())
                i.ConcatenateTextValueToPrevText = True
                i.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                i.SyntaxPosition = dy
                ReDim Preserve .Item(j)
                .Item(j) = i

                'some commands do not have the help item
                Dim x As MyCommandItem
                j += 1  'need to increment command items
                dy += 1
                x.Index = j
                x.DisplayName = "Help"
                x.Switch = "/?"
                ' Help is the only item run on double click and flagged as a help item.
                x.ExecuteOnDBLClick = True
                x.PermanentBgColor = globalHelpItemBackgroundColoR_
                x.IsHelpItem = True
                x.SyntaxPosition = dy
                ReDim Preserve .Item(j)
                .Item(j) = x

            End With

            ' j is the zero-based index of the last item, so 13 options plus Help give Count = 14.
            .Count = j + 1


        End With '.   InitializeWdsUtiExportImageData

    End Function




End Module
