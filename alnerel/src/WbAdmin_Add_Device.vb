' Builds the option list for the add-device command and returns it as a MyCommandItemCollection.
' Each option is set up in a MyCommandItem and appended to the collection's Item array, so that
' its Index matches its array slot. Syntax positions come from the shared
' globalNextSyntaxPosition_ counter, which is read once into the local counter dy; every option
' advances dy, whether or not it uses it. The collection is marked as the end of a branch, and
' none of its items gets a SubCommandsCollection. Count is set last, from the final index.
Option Explicit On
Imports System.Diagnostics

Module WbAdmin_Add_Device 'ok

    Function InitializeWdsUtilAddDeviceData() As MyCommandItemCollection
        'Adds a client computer to a Windows Deployment Services Server
        Dim x As MyCommandItem

        With InitializeWdsUtilAddDeviceData
            ' j = index of command item within column
            ' dy= syntaxposition of command for preview window

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim i As MyCommandItem
            ' j starts at -1 so that the first increment gives index 0. After each append it is
            ' the index of the last item stored.
            Dim j As Integer = -1
            ' The shared counter is raised by one and then copied into dy. It is not written back
            ' after the options are laid out, so it ends exactly one higher than on entry, however
            ' many options follow.
            globalNextSyntaxPosition_ += 1
            With InitializeWdsUtilAddDeviceData

                Dim dy As Integer
                dy = globalNextSyntaxPosition_


                ' Each option starts from the item returned by InitializeMyCommandItem, not from
                ' the values left in i by the previous option.
                i = InitializeMyCommandItem()
                j += 1  'need to increment command items
                ' Example: with globalNextSyntaxPosition_ at 5 on entry, it becomes 6 and dy
                ' starts at 6. The two check boxes raise dy to 8, so Device name gets 9, the ID
                ' gets 10, and so on, up to Domain at 19 and Help at 20.
                dy += 1

                i.Index = j
                i.DisplayName = "Display progress status"
                i.Switch = "/progress"
                ' Group numbers 65 and 66 are the same ones the progress and verbose items use in
                ' the export-image collection.
                i.SharedValuesGroupIndex = 65

                i.InputControlType = InputControlTypeEnum.CheckBox
                i.PermanentBgColor = globalItemGroup_3_BackgroundColoR_

                ' The two check boxes take the fixed positions 2 and 3 instead of dy, even though
                ' dy is still advanced for each of them.
                i.SyntaxPosition = 2

                ' ReDim Preserve grows Item to j + 1 slots and keeps the earlier entries. Storing
                ' into slot j then keeps each item's Index equal to its array position.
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
                i.DisplayName = "Device name"

                i.Switch = "/device:"

                i.InputControlType = InputControlTypeEnum.TextBox 'textbox

                ' Device name and the ID below are the only options in this collection flagged
                ' IsRequired.
                i.IsRequired = True
                i.AutoQuote = True
                ' The switch ends in a colon, and the value is flagged to be joined to the
                ' preceding text, which here is that switch. AutoQuote is set on every free-text
                ' option in this list.
                i.ConcatenateTextValueToPrevText = True
                i.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                i.SyntaxPosition = dy
                ReDim Preserve .Item(j)
                .Item(j) = i

                i = InitializeMyCommandItem()
                j += 1  'need to increment command items
                dy += 1

                i.Index = j
                i.DisplayName = "UUID/ GUID / MAC Address of computer"
                i.Switch = "/id:"

                i.InputControlType = InputControlTypeEnum.TextBox 'textbox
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
                i.DisplayName = "Referral Server name "

                ' Referral server, like the options after it, is optional and carries no
                ' IsRequired flag.
                i.Switch = "/referralserver:"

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
                i.DisplayName = "Boot Program Relative path "

                i.Switch = "/bootprogram:"

                i.InputControlType = InputControlTypeEnum.TextBox 'textbox
                ' A file-open browse dialog is attached for picking the boot program. The unattend
                ' file and the boot image path get the same kind of dialog.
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
                i.DisplayName = "WDS Client Unattend installation file Relative path"
                i.Switch = "/wdsclientunattend:"

                i.InputControlType = InputControlTypeEnum.TextBox 'textbox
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
                i.DisplayName = "user having rights to join the device to domain (Domain\User /User@Domain)"
                i.Switch = "/user:"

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
                i.DisplayName = "type of joining rights to be assigned to user "

                i.Switch = "/joinrights:"

                ' Join rights and join domain use a combined text and combo box. Neither sets
                ' AutoQuote, unlike the free-text options.
                i.InputControlType = InputControlTypeEnum.TextAndComboBox


                'add entries to i.ComboBox item array
                IncrementComboIndex(True, True)
                ' IncrementComboIndex is called with two True arguments before each option's list.
                ' Each entry then takes its index from a plain IncrementComboIndex() call and
                ' pairs a descriptive text with a short token, joinonly or full.
                SetComboBoxData(i.ComboBoxItems, _
                                "administrator must reset the account before user can join computer to domain.", "joinonly", IncrementComboIndex())
                SetComboBoxData(i.ComboBoxItems, "give full access to the user including the right to join computer to domain", "full", IncrementComboIndex())

                i.ConcatenateTextValueToPrevText = True
                i.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                i.SyntaxPosition = dy
                ReDim Preserve .Item(j)
                .Item(j) = i

                i = InitializeMyCommandItem()
                j += 1  'need to increment command items
                dy += 1


                i.Index = j
                i.DisplayName = "Join device to Domain during operating system installation"

                i.Switch = "/joindomain:"

                i.InputControlType = InputControlTypeEnum.TextAndComboBox


                'add entries to i.ComboBox item array
                IncrementComboIndex(True, True)
                ' Same pattern for join domain: two entries, Yes and No, with lower-case tokens.
                SetComboBoxData(i.ComboBoxItems, _
                                "Yes", "yes", IncrementComboIndex())
                SetComboBoxData(i.ComboBoxItems, _
                                 "No", "no", IncrementComboIndex())


                i.ConcatenateTextValueToPrevText = True
                i.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                i.SyntaxPosition = dy
                ReDim Preserve .Item(j)
                .Item(j) = i

                i = InitializeMyCommandItem()
                j += 1  'need to increment command items
                dy += 1


                i.Index = j
                i.DisplayName = "Boot Image Relative Path"

                i.Switch = "/bootimagepath:"

                i.InputControlType = InputControlTypeEnum.TextBox 'textbox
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
                i.DisplayName = "distinguished name of OU to create computer account  "
                i.Switch = "/ou:"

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
                i.DisplayName = "Domain to create computer account in "
                i.Switch = "/domain:"


                i.InputControlType = InputControlTypeEnum.TextBox 'textbox

                i.AutoQuote = True
                i.ConcatenateTextValueToPrevText = True
                i.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                i.SyntaxPosition = dy
                ReDim Preserve .Item(j)
                .Item(j) = i

                'some commands do not have the help item
                j += 1  'need to increment command items
                dy += 1
                ' The help item is built in x, declared at the top of the function and filled
                ' field by field without InitializeMyCommandItem. It takes the next index and dy,
                ' like the other options.
                x.Index = j
                x.DisplayName = "Help"
                x.Switch = "/?"
                ' Help is the only item set to run on double click and flagged as a help item, and
                ' it gets its own background colour.
                x.ExecuteOnDBLClick = True
                x.PermanentBgColor = globalHelpItemBackgroundColoR_
                x.IsHelpItem = True
                x.SyntaxPosition = dy
                ReDim Preserve .Item(j)
                .Item(j) = x

            End With

            ' Count is j + 1 because j is the zero-based index of the last item. Here 13 options
            ' plus Help give j = 13 and Count = 14.
            .Count = j + 1


        End With '.   InitializeWdsUtilAddDeviceData


    End Function

End Module
