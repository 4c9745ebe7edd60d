''' <summary>
''' Builds the leaf parameter list for adding a URL reservation: a required URL, an optional user or
''' group name, optional yes/no choices for listen and delegate, an optional SDDL string, and a help
''' entry at the end. Each item is appended to the collection in turn, taking the next array index
''' and the next syntax position. The collection is marked as the end of its branch, so no further
''' level follows it.
''' </summary>
Module Netsh_HTTP_Add_URL_ACL
    Public Function InitializeNetshHTTPAddURL_ACLData() As MyCommandItemCollection
        Dim CommandItemCollection As New MyCommandItemCollection
        Dim card As New MyCommandItem
        With CommandItemCollection

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim index As Integer = -1
            ' Raised by one before each item: url= is 5, user= 6, listen= 7, delegate= 8, sddl= 9
            ' and help 10.
            Dim syntaxPosition As Integer = 4

            ' card is reassigned from InitializeMyCommandItem before each parameter, not edited on
            ' top of the previous parameter's settings.
            card = InitializeMyCommandItem()
            index += 1 : syntaxPosition += 1
            With card
                .Index = index
                .DisplayName = "Fully Qualified URL"
                .Switch = "url="
                .InputControlType = InputControlTypeEnum.TextBox

                ' Only the URL is marked required; every other parameter in this list leaves
                ' IsRequired unset.
                .IsRequired = True

                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPosition

            End With
            ' The array grows by one and keeps its earlier items. The new slot is index, which
            ' matches the Index already stored on the card.
            ReDim Preserve .Item(index)
            .Item(index) = card


            card = InitializeMyCommandItem()
            index += 1 : syntaxPosition += 1
            With card
                .Index = index
                .DisplayName = "User Name/User-Group Name"
                .Switch = "user="
                .InputControlType = InputControlTypeEnum.TextBox

                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPosition

            End With
            ReDim Preserve .Item(index)
            .Item(index) = card


            card = InitializeMyCommandItem()
            index += 1 : syntaxPosition += 1
            With card
                .Index = index
                .DisplayName = "Listen"
                .Switch = "listen="
                .InputControlType = InputControlTypeEnum.ComboBox

                ' Two slots (upper bound 1) with Count 2. The yes/no pairs are written through
                ' IncrementComboIndex, so the order of these lines decides which slot gets each
                ' DisplayName and Switch.
                .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
                .ComboBoxItems.Count = 2
                IncrementComboIndex(True, True)
                .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Allow the user to register URLs."
                .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "yes"
                .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Deny the user from registering URLs"
                .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "no"

                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPosition

            End With
            ReDim Preserve .Item(index)
            .Item(index) = card


            card = InitializeMyCommandItem()
            index += 1 : syntaxPosition += 1
            With card
                .Index = index
                .DisplayName = "Delegate"
                .Switch = "delegate="
                .InputControlType = InputControlTypeEnum.ComboBox

                ' Same two-slot yes/no layout as listen, but with its own array created for this
                ' card.
                .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
                .ComboBoxItems.Count = 2
                IncrementComboIndex(True, True)
                .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Allow the user to delegate URLs."
                .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "yes"
                .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Deny the user delegation of URLs."
                .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "no"

                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPosition

            End With
            ReDim Preserve .Item(index)
            .Item(index) = card


            card = InitializeMyCommandItem()
            index += 1 : syntaxPosition += 1
            With card
                .Index = index
                .DisplayName = "SDDL String"
                .Switch = "sddl="
                .InputControlType = InputControlTypeEnum.TextBox

                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPosition

            End With
            ReDim Preserve .Item(index)
            .Item(index) = card


            ' Help is appended after all five parameters, so it takes index 5 and Count ends at 6.
            Dim HelpItem As New MyCommandItem
            index += 1 : syntaxPosition += 1
            With HelpItem
                .Index = index
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = syntaxPosition

            End With
            ReDim Preserve .Item(index)
            .Item(index) = HelpItem


            .Count = index + 1

            Return CommandItemCollection

        End With
    End Function

End Module
