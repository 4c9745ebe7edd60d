''' <summary>
''' Builds the leaf parameter list for deleting entries from the HTTP kernel URI cache: a required
''' URL, an optional yes/no recursive choice, and a help entry. Items are appended one by one, each
''' at the next index and the next syntax position. The collection is marked as the end of its
''' branch.
''' </summary>
Module Netsh_HTTP_Delete_Cache
    Public Function InitializeNetshHTTPDeleteCacheData() As MyCommandItemCollection
        Dim CommandItemCollection As New MyCommandItemCollection
        Dim card As New MyCommandItem
        With CommandItemCollection

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim index As Integer = -1
            ' Raised before each item, which gives url= position 5, recursive= 6 and help 7.
            Dim syntaxPosition As Integer = 4

            card = InitializeMyCommandItem()
            index += 1 : syntaxPosition += 1
            With card
                .Index = index
                .DisplayName = "URL"
                .Switch = "url="
                .InputControlType = InputControlTypeEnum.TextBox

                ' The URL is the only required item; recursive leaves IsRequired unset.
                .IsRequired = True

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
                .DisplayName = "Recursive"
                .Switch = "recursive="
                .InputControlType = InputControlTypeEnum.ComboBox

                ' Two slots (upper bound 1) and Count 2. Each write takes its slot through
                ' IncrementComboIndex, so these four lines must keep their order for yes and no to
                ' pair with the right text.
                .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
                .ComboBoxItems.Count = 2
                IncrementComboIndex(True, True)
                .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Remove all entries under the specified url."
                .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "yes"
                .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Do not remove all entries under the specified url."
                .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "no"

                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPosition

            End With
            ReDim Preserve .Item(index)
            .Item(index) = card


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


            ' Three items leave index at 2, so Count is 3.
            .Count = index + 1

            Return CommandItemCollection

        End With
    End Function

End Module
