''' <summary>
''' Builds the option list for a print command as a MyCommandItemCollection: server and printer
''' names, banner text, job name, a file-type combo, two check boxes, the file to print and a
''' trailing help item. Every entry follows one pattern: a fresh item from InitializeMyCommandItem,
''' the next zero-based index and syntax position, its fields set, then the Item array grown to hold
''' it. The shared counter globalNextSyntaxPosition_ is advanced once on entry and the items are
''' numbered onward from it. The file-type item is the only one filled through the combo helpers,
''' which must run in the order shown.
''' </summary>
Module Lpr

    Public Function InitializeLprData() As MyCommandItemCollection

        Dim lprObjectsColl_ As MyCommandItemCollection
        With lprObjectsColl_

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1


            Dim newitem_ As New MyCommandItem
            Dim newItemIndex_ As Integer = -1

            '-----------------------------------------------------------
            '>>> syntax position : 4.1
            '-----------------------------------------------------------
            globalNextSyntaxPosition_ += 1
            ' With nine items, a counter of 20 on entry becomes 21 here and the items take
            ' positions 22 to 30 in the order they are built below, help last.
            Dim objectSyntaxPosition_ As Integer = globalNextSyntaxPosition_


            '-----------------------------------------------------------
            newitem_ = InitializeMyCommandItem()
            '-----------------------------------------------------------

            newItemIndex_ += 1
            objectSyntaxPosition_ += 1


            newitem_.Index = newItemIndex_
            newitem_.DisplayName = "Server Name"
            newitem_.Switch = "-S"
            ' Group number 54 is also given to the Server Name item built by
            ' InitializeLpQueryData.
            newitem_.SharedValuesGroupIndex = 54 '<---
            newitem_.InputControlType = InputControlTypeEnum.TextBox
            newitem_.IsRequired = True
            newitem_.AutoQuote = True
            newitem_.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            newitem_.SyntaxPosition = objectSyntaxPosition_

            '>>>>>
            ReDim Preserve .Item(newItemIndex_)
            ' ReDim Preserve raises the upper bound to the new index while keeping earlier items,
            ' so newItemIndex_ must already be advanced when this runs.
            .Item(newItemIndex_) = newitem_
            '<<<<<

            '-----------------------------------------------------------
            newitem_ = InitializeMyCommandItem()
            '-----------------------------------------------------------
            newItemIndex_ += 1
            objectSyntaxPosition_ += 1

            newitem_.Index = newItemIndex_
            newitem_.DisplayName = "Printer Name"
            newitem_.Switch = "-P"
            newitem_.InputControlType = InputControlTypeEnum.TextBox
            newitem_.IsRequired = True
            newitem_.AutoQuote = True
            newitem_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newitem_.SyntaxPosition = objectSyntaxPosition_

            '>>>>>
            ReDim Preserve .Item(newItemIndex_)
            .Item(newItemIndex_) = newitem_
            '<<<<<

            '------------------------------
            newitem_ = InitializeMyCommandItem() 'reset
            '------------------------------
            newItemIndex_ += 1
            objectSyntaxPosition_ += 1

            newitem_.Index = newItemIndex_
            ' Banner text and the job name in the next block are not marked IsRequired here; among
            ' the value items only server, printer and file name are, but both are still
            ' auto-quoted.
            newitem_.DisplayName = " content to print on the banner page of print job"
            newitem_.Switch = "-C"
            newitem_.InputControlType = InputControlTypeEnum.TextBox
            newitem_.AutoQuote = True
            newitem_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newitem_.SyntaxPosition = objectSyntaxPosition_

            '>>>>>
            ReDim Preserve .Item(newItemIndex_)
            .Item(newItemIndex_) = newitem_
            '<<<<<

            '------------------------------
            newitem_ = InitializeMyCommandItem() 'reset
            '------------------------------
            newItemIndex_ += 1
            objectSyntaxPosition_ += 1

            newitem_.Index = newItemIndex_
            newitem_.DisplayName = "Job Name"
            newitem_.Switch = "-J"
            newitem_.InputControlType = InputControlTypeEnum.TextBox
            newitem_.AutoQuote = True
            newitem_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newitem_.SyntaxPosition = objectSyntaxPosition_

            '>>>>>
            ReDim Preserve .Item(newItemIndex_)
            .Item(newItemIndex_) = newitem_
            '<<<<<

            '------------------------------

            newitem_ = InitializeMyCommandItem() 'reset
            '------------------------------
            newItemIndex_ += 1
            objectSyntaxPosition_ += 1

            newitem_.Index = newItemIndex_
            newitem_.DisplayName = "type of file to print"
            newitem_.ForceTextValueColorToSwitchColor = True
            ' No Switch is set on this item; the two combo entries below carry the switch texts,
            ' -o and -o l, and ForceTextValueColorToSwitchColor is set so the chosen value takes
            ' the switch color.
            newitem_.InputControlType = InputControlTypeEnum.TextAndComboBox
            newitem_.AutoQuote = True

            ' Called once with True, True before any entry is added; each SetComboBoxData call
            ' below then takes its index from a separate IncrementComboIndex(False, False) call.
            IncrementComboIndex(True, True)

            ' Entries are added in the order listed, text file first and binary file second, so
            ' their indices follow that order.
            SetComboBoxData(newitem_.ComboBoxItems, "print a text file", "-o", IncrementComboIndex(False, False))
            SetComboBoxData(newitem_.ComboBoxItems, "print a binary file", "-o l", IncrementComboIndex(False, False))

            newitem_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newitem_.SyntaxPosition = objectSyntaxPosition_

            '>>>>>
            ReDim Preserve .Item(newItemIndex_)
            .Item(newItemIndex_) = newitem_
            '<<<<<

            '------------------------------
            newitem_ = InitializeMyCommandItem() 'reset
            '------------------------------

            newItemIndex_ += 1
            objectSyntaxPosition_ += 1

            newitem_.Index = newItemIndex_
            newitem_.DisplayName = "send data file before control file"
            newitem_.Switch = "-d"
            newitem_.InputControlType = InputControlTypeEnum.CheckBox

            newitem_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newitem_.SyntaxPosition = objectSyntaxPosition_

            '>>>>>
            ReDim Preserve .Item(newItemIndex_)
            .Item(newItemIndex_) = newitem_
            '<<<<<

            '-----------------------------------------------------------
            newitem_ = InitializeMyCommandItem() 'reset
            '-----------------------------------------------------------
            newItemIndex_ += 1
            objectSyntaxPosition_ += 1

            newitem_.Index = newItemIndex_
            newitem_.DisplayName = "make command compatible with Sun Microsystems operating system (SunOS)"
            newitem_.Switch = "-x"
            newitem_.InputControlType = InputControlTypeEnum.CheckBox
            newitem_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newitem_.SyntaxPosition = objectSyntaxPosition_

            '>>>>>
            ReDim Preserve .Item(newItemIndex_)
            .Item(newItemIndex_) = newitem_
            '<<<<<

            '-----------------------------------------------------------
            newitem_ = InitializeMyCommandItem() 'reset
            '-----------------------------------------------------------
            newItemIndex_ += 1
            objectSyntaxPosition_ += 1

            newitem_.Index = newItemIndex_
            newitem_.DisplayName = "name of file to be printed"
            newitem_.InputControlType = InputControlTypeEnum.TextBox
            ' Like the file-type item, this one sets no Switch; its value comes from the text box
            ' or a FileOpen browse dialog and is required and auto-quoted.
            newitem_.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            newitem_.IsRequired = True
            newitem_.AutoQuote = True
            newitem_.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            newitem_.SyntaxPosition = objectSyntaxPosition_

            '>>>>>
            ReDim Preserve .Item(newItemIndex_)
            .Item(newItemIndex_) = newitem_
            '<<<<<

            '-----------------------------------------------------------
            Dim newitem_help As New MyCommandItem
            '-----------------------------------------------------------
            newItemIndex_ += 1
            objectSyntaxPosition_ += 1

            ' Built with New rather than InitializeMyCommandItem; as the last entry it gets the
            ' highest index and syntax position.
            newitem_help.Index = newItemIndex_
            newitem_help.DisplayName = "Help"
            newitem_help.Switch = "/?"
            newitem_help.ExecuteOnDBLClick = True
            newitem_help.PermanentBgColor = globalHelpItemBackgroundColoR_
            newitem_help.IsHelpItem = True
            newitem_help.SyntaxPosition = objectSyntaxPosition_

            '>>>>>
            ReDim Preserve .Item(newItemIndex_)
            .Item(newItemIndex_) = newitem_help
            '<<<<<

            .Count = newItemIndex_ + 1

            ' Count was set just above to the last index plus one, so nine items with indices 0 to
            ' 8 give 9.
            Return lprObjectsColl_

        End With

    End Function

End Module
