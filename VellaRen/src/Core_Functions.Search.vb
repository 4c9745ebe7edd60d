' Runs the command search and the jumps to a command: it cleans the typed query, searches one
' category or every command tree, ranks the hits into the search list, and navigates to a command
' picked from the results or from the execution history. FindCommand strips punctuation and stop
' words, asks RecursiveCommandTreeSearcher to fill a SearchResultCollection, and gives each kept
' result a row whose text is the string from ComposeSearchResultRankingString, so the list's
' descending sort orders the hits by their counts. While a search runs, the search inputs are
' disabled and the cancel button is shown; they are restored at the end whether or not any text
' was entered. The navigation methods share global flags for history capture and list refresh, and
' set them around calls to the tree navigation routines.
Option Compare Text
Imports alnerel

Partial Module Core_Functions

#Region "Search Commands"
#Region "Search result RankingString Generator"
    ''' <summary>
    ''' Builds a sort key from the result's match counts: each count is written with at least two
    ''' digits (a "0" is prefixed below 10) and followed by a space, giving 30 fields. The full-word
    ''' fields come first (adjacency, same sentence, then the item, its children, the children's
    ''' combo box names and the ancestors), then the partial-word fields in the same groups.
    ''' FindCommand sorts rows by this text in descending order, so an earlier field outweighs every
    ''' later one. Padding is what makes the text order follow the numbers: "05" sorts below "10",
    ''' while an unpadded "5" would sort above it.
    ''' </summary>
    Public Function ComposeSearchResultRankingString(ByRef resulT_ As SearchResult) As String
        Dim rankingStrinG As String = ""
        Dim BlankSpaceDelimiteR As String = " "
        ' A count of 100 or more gives three characters, so text order matches numeric order only
        ' while every count stays between 0 and 99.
        If resulT_.HighestNumberOfFullWordsNextToEachOtherInDisplayNamesAndDescription < 10 Then
            rankingStrinG &= "0" & resulT_.HighestNumberOfFullWordsNextToEachOtherInDisplayNamesAndDescription.ToString & BlankSpaceDelimiteR
        Else
            rankingStrinG &= resulT_.HighestNumberOfFullWordsNextToEachOtherInDisplayNamesAndDescription.ToString & BlankSpaceDelimiteR
        End If
        If resulT_.HighestNumberOfFullWordsInTheSameSentenceOfDisplayNamesAndDescription < 10 Then
            rankingStrinG &= "0" & resulT_.HighestNumberOfFullWordsInTheSameSentenceOfDisplayNamesAndDescription.ToString & BlankSpaceDelimiteR
        Else
            rankingStrinG &= resulT_.HighestNumberOfFullWordsInTheSameSentenceOfDisplayNamesAndDescription.ToString & BlankSpaceDelimiteR
        End If
        If resulT_.NumberOfFullWordsFoudInNamesAndDescription < 10 Then
            rankingStrinG &= "0" & resulT_.NumberOfFullWordsFoudInNamesAndDescription.ToString & BlankSpaceDelimiteR
        Else
            rankingStrinG &= resulT_.NumberOfFullWordsFoudInNamesAndDescription.ToString & BlankSpaceDelimiteR
        End If

        If resulT_.TotalInstancesOfFullWordsFoundInNamesAndDescription < 10 Then
            rankingStrinG &= "0" & resulT_.TotalInstancesOfFullWordsFoundInNamesAndDescription.ToString & BlankSpaceDelimiteR
        Else
            rankingStrinG &= resulT_.TotalInstancesOfFullWordsFoundInNamesAndDescription.ToString & BlankSpaceDelimiteR
        End If

        If resulT_.NumberOfSuggestedWordsFoundInDisplayNamesAndDescription < 10 Then
            rankingStrinG &= "0" & resulT_.NumberOfSuggestedWordsFoundInDisplayNamesAndDescription.ToString & BlankSpaceDelimiteR
        Else
            rankingStrinG &= resulT_.NumberOfSuggestedWordsFoundInDisplayNamesAndDescription.ToString & BlankSpaceDelimiteR
        End If

        If resulT_.InstancesOfSuggestedWordsFoundInDisplayNamesAndDescription < 10 Then
            rankingStrinG &= "0" & resulT_.InstancesOfSuggestedWordsFoundInDisplayNamesAndDescription.ToString & BlankSpaceDelimiteR
        Else
            rankingStrinG &= resulT_.InstancesOfSuggestedWordsFoundInDisplayNamesAndDescription.ToString & BlankSpaceDelimiteR
        End If

        If resulT_.NumberOfFullWordsFoudInNamesAndDescriptionOfChildren < 10 Then
            rankingStrinG &= "0" & resulT_.NumberOfFullWordsFoudInNamesAndDescriptionOfChildren.ToString & BlankSpaceDelimiteR
        Else
            rankingStrinG &= resulT_.NumberOfFullWordsFoudInNamesAndDescriptionOfChildren.ToString & BlankSpaceDelimiteR
        End If
        If resulT_.TotalInstancesOfFullWordsFoundInNamesAndDescriptionOfChildren < 10 Then
            rankingStrinG &= "0" & resulT_.TotalInstancesOfFullWordsFoundInNamesAndDescriptionOfChildren.ToString & BlankSpaceDelimiteR
        Else
            rankingStrinG &= resulT_.TotalInstancesOfFullWordsFoundInNamesAndDescriptionOfChildren.ToString & BlankSpaceDelimiteR
        End If

        If resulT_.NumberOfSuggestedWordsFoundInNamesAndDescriptionOfChildren < 10 Then
            rankingStrinG &= "0" & resulT_.NumberOfSuggestedWordsFoundInNamesAndDescriptionOfChildren.ToString & BlankSpaceDelimiteR
        Else
            rankingStrinG &= resulT_.NumberOfSuggestedWordsFoundInNamesAndDescriptionOfChildren.ToString & BlankSpaceDelimiteR
        End If
        If resulT_.InstancesOfSuggestedWordsFoundInNamesAndDescriptionOfChildren < 10 Then
            rankingStrinG &= "0" & resulT_.InstancesOfSuggestedWordsFoundInNamesAndDescriptionOfChildren.ToString & BlankSpaceDelimiteR
        Else
            rankingStrinG &= resulT_.InstancesOfSuggestedWordsFoundInNamesAndDescriptionOfChildren.ToString & BlankSpaceDelimiteR
        End If

        If resulT_.totalFullWordsFoundInComboboxDisplayNamesOfChilderN_ < 10 Then
            rankingStrinG &= "0" & resulT_.totalFullWordsFoundInComboboxDisplayNamesOfChilderN_.ToString & BlankSpaceDelimiteR
        Else
            rankingStrinG &= resulT_.totalFullWordsFoundInComboboxDisplayNamesOfChilderN_.ToString & BlankSpaceDelimiteR
        End If
        If resulT_.totalInstancesOfFullWordsFoundInComboboxDisplayNamesOfChilderN_ < 10 Then
            rankingStrinG &= "0" & resulT_.totalInstancesOfFullWordsFoundInComboboxDisplayNamesOfChilderN_.ToString & BlankSpaceDelimiteR
        Else
            rankingStrinG &= resulT_.totalInstancesOfFullWordsFoundInComboboxDisplayNamesOfChilderN_.ToString & BlankSpaceDelimiteR
        End If

        If resulT_.totalFullSuggestedWordsFoundInComboboxDisplayNamesOfChilderN_ < 10 Then
            rankingStrinG &= "0" & resulT_.totalFullSuggestedWordsFoundInComboboxDisplayNamesOfChilderN_.ToString & BlankSpaceDelimiteR
        Else
            rankingStrinG &= resulT_.totalFullSuggestedWordsFoundInComboboxDisplayNamesOfChilderN_.ToString & BlankSpaceDelimiteR
        End If
        If resulT_.totalInstancesOfFullSuggestedWordsFoundInComboboxDisplayNamesOfChilderN_ < 10 Then
            rankingStrinG &= "0" & resulT_.totalInstancesOfFullSuggestedWordsFoundInComboboxDisplayNamesOfChilderN_.ToString & BlankSpaceDelimiteR
        Else
            rankingStrinG &= resulT_.totalInstancesOfFullSuggestedWordsFoundInComboboxDisplayNamesOfChilderN_.ToString & BlankSpaceDelimiteR
        End If


        If resulT_.HighestNumberOfFullWordsFoudInNamesAndDescriptionOfAncestors < 10 Then
            rankingStrinG &= "0" & resulT_.HighestNumberOfFullWordsFoudInNamesAndDescriptionOfAncestors.ToString & BlankSpaceDelimiteR
        Else
            rankingStrinG &= resulT_.HighestNumberOfFullWordsFoudInNamesAndDescriptionOfAncestors.ToString & BlankSpaceDelimiteR
        End If

        If resulT_.TotalInstancesOfFullWordsFoundInNamesAndDescriptionOfAncestors < 10 Then
            rankingStrinG &= "0" & resulT_.TotalInstancesOfFullWordsFoundInNamesAndDescriptionOfAncestors.ToString & BlankSpaceDelimiteR
        Else
            rankingStrinG &= resulT_.TotalInstancesOfFullWordsFoundInNamesAndDescriptionOfAncestors.ToString & BlankSpaceDelimiteR & "- "
        End If
        '**************************Partials*****************************
        If resulT_.NumberOfPartialWordsFoudInNamesAndDescription < 10 Then
            ' Partial-word counts start here, so they only decide the order between results whose
            ' full-word fields are all equal.
            rankingStrinG &= "0" & resulT_.NumberOfPartialWordsFoudInNamesAndDescription.ToString & BlankSpaceDelimiteR
        Else
            rankingStrinG &= resulT_.NumberOfPartialWordsFoudInNamesAndDescription.ToString & BlankSpaceDelimiteR
        End If

        If resulT_.TotalInstancesOfPartialWordsWordsFoundInNamesAndDescription < 10 Then
            rankingStrinG &= "0" & resulT_.TotalInstancesOfPartialWordsWordsFoundInNamesAndDescription.ToString & BlankSpaceDelimiteR
        Else
            rankingStrinG &= resulT_.TotalInstancesOfPartialWordsWordsFoundInNamesAndDescription.ToString & BlankSpaceDelimiteR
        End If

#Region "Partials Suggested"
        If resulT_.NumberOfPartialSuggestedWordsFoudInNamesAndDescription < 10 Then
            rankingStrinG &= "0" & resulT_.NumberOfPartialSuggestedWordsFoudInNamesAndDescription.ToString & BlankSpaceDelimiteR
        Else
            rankingStrinG &= resulT_.NumberOfPartialSuggestedWordsFoudInNamesAndDescription.ToString & BlankSpaceDelimiteR
        End If

        If resulT_.TotalInstancesOfPartialSuggestedWordsWordsFoundInNamesAndDescription < 10 Then
            rankingStrinG &= "0" & resulT_.TotalInstancesOfPartialSuggestedWordsWordsFoundInNamesAndDescription.ToString & BlankSpaceDelimiteR
        Else
            rankingStrinG &= resulT_.TotalInstancesOfPartialSuggestedWordsWordsFoundInNamesAndDescription.ToString & BlankSpaceDelimiteR
        End If
#End Region

        If resulT_.NumberOfPartialWordsFoudInNamesAndDescriptionOfChildren < 10 Then
            rankingStrinG &= "0" & resulT_.NumberOfPartialWordsFoudInNamesAndDescriptionOfChildren.ToString & BlankSpaceDelimiteR
        Else
            rankingStrinG &= resulT_.NumberOfPartialWordsFoudInNamesAndDescriptionOfChildren.ToString & BlankSpaceDelimiteR
        End If

        If resulT_.TotalInstancesOfPartialWordsFoundInNamesAndDescriptionOfChildren < 10 Then
            rankingStrinG &= "0" & resulT_.TotalInstancesOfPartialWordsFoundInNamesAndDescriptionOfChildren.ToString & BlankSpaceDelimiteR
        Else
            rankingStrinG &= resulT_.TotalInstancesOfPartialWordsFoundInNamesAndDescriptionOfChildren.ToString & BlankSpaceDelimiteR
        End If

#Region "Partials Suggested"
        If resulT_.NumberOfPartialSuggestedWordsFoudInNamesAndDescriptionOfChildren < 10 Then
            rankingStrinG &= "0" & resulT_.NumberOfPartialSuggestedWordsFoudInNamesAndDescriptionOfChildren.ToString & BlankSpaceDelimiteR
        Else
            rankingStrinG &= resulT_.NumberOfPartialSuggestedWordsFoudInNamesAndDescriptionOfChildren.ToString & BlankSpaceDelimiteR
        End If

        If resulT_.TotalInstancesOfPartialSuggestedWordsFoundInNamesAndDescriptionOfChildren < 10 Then
            rankingStrinG &= "0" & resulT_.TotalInstancesOfPartialSuggestedWordsFoundInNamesAndDescriptionOfChildren.ToString & BlankSpaceDelimiteR
        Else
            rankingStrinG &= resulT_.TotalInstancesOfPartialSuggestedWordsFoundInNamesAndDescriptionOfChildren.ToString & BlankSpaceDelimiteR
        End If
#End Region

        If resulT_.totalPartialWordsFoundInComboboxDisplayNamesOfChilderN_ < 10 Then
            rankingStrinG &= "0" & resulT_.totalPartialWordsFoundInComboboxDisplayNamesOfChilderN_.ToString & BlankSpaceDelimiteR
        Else
            rankingStrinG &= resulT_.totalPartialWordsFoundInComboboxDisplayNamesOfChilderN_.ToString & BlankSpaceDelimiteR
        End If

        If resulT_.totalInstancesOfPartialWordsFoundInComboboxDisplayNamesOfChilderN_ < 10 Then
            rankingStrinG &= "0" & resulT_.totalInstancesOfPartialWordsFoundInComboboxDisplayNamesOfChilderN_.ToString & BlankSpaceDelimiteR
        Else
            rankingStrinG &= resulT_.totalInstancesOfPartialWordsFoundInComboboxDisplayNamesOfChilderN_.ToString & BlankSpaceDelimiteR
        End If

#Region "Partials Suggested"
        If resulT_.totalPartialSuggestedWordsFoundInComboboxDisplayNamesOfChilderN_ < 10 Then
            rankingStrinG &= "0" & resulT_.totalPartialSuggestedWordsFoundInComboboxDisplayNamesOfChilderN_.ToString & BlankSpaceDelimiteR
        Else
            rankingStrinG &= resulT_.totalPartialSuggestedWordsFoundInComboboxDisplayNamesOfChilderN_.ToString & BlankSpaceDelimiteR
        End If

        If resulT_.totalInstancesOfPartialSuggestedWordsFoundInComboboxDisplayNamesOfChilderN_ < 10 Then
            rankingStrinG &= "0" & resulT_.totalInstancesOfPartialSuggestedWordsFoundInComboboxDisplayNamesOfChilderN_.ToString & BlankSpaceDelimiteR
        Else
            rankingStrinG &= resulT_.totalInstancesOfPartialSuggestedWordsFoundInComboboxDisplayNamesOfChilderN_.ToString & BlankSpaceDelimiteR
        End If
#End Region

        If resulT_.HighestNumberOfPartialWordsFoudInNamesAndDescriptionOfAncestors < 10 Then
            rankingStrinG &= "0" & resulT_.HighestNumberOfPartialWordsFoudInNamesAndDescriptionOfAncestors.ToString & BlankSpaceDelimiteR
        Else
            rankingStrinG &= resulT_.HighestNumberOfPartialWordsFoudInNamesAndDescriptionOfAncestors.ToString & BlankSpaceDelimiteR
        End If

        If resulT_.TotalInstancesOfPartialWordsFoundInNamesAndDescriptionOfAncestors < 10 Then
            rankingStrinG &= "0" & resulT_.TotalInstancesOfPartialWordsFoundInNamesAndDescriptionOfAncestors.ToString & BlankSpaceDelimiteR
        Else
            rankingStrinG &= resulT_.TotalInstancesOfPartialWordsFoundInNamesAndDescriptionOfAncestors.ToString & BlankSpaceDelimiteR
        End If
        ' Every field appends the delimiter, so the returned string always ends in a space.
        Return rankingStrinG
    End Function
#End Region

#Region "Find Command"
    ''' <summary>
    ''' The search itself runs only when the box holds non-blank text. The control restore after the
    ''' If runs in every case, including an empty box.
    ''' </summary>
    Public Function FindCommand() As Integer
        If Trim(Form1.SearchToolStripTextBox.Text).Length > 0 Then
            ' Both lists are space-separated and are removed from the query before it is split
            ' into words. The cleaned text is what the status row echoes, while the no-result
            ' message echoes the raw input.
            Dim InvalidSearcHWordS_ As String = " i do is a an and in on with at for to the or if it of be that so can will not when where which how what however nevertheless neither nor but after while because unless since whether"
            Dim InvalidKeyWordS_ As String = " ~ . , ? ! & # ' : ; + = _ ^ ( ) = { } [ ] > < "


            Dim searcHTexT_ As String = ""
            Dim iteM_ As Integer
            Dim l_ As Integer
            Dim Listviewitem_ As New ListViewItem
            Dim stringToDisplaY_ As String
            Dim invalidSearchPhrasE_ As String = ""
            With Form1
                Dim lV_ As ListView = .SearchListView
                Dim resultS_ As New SearchResultCollection
                Dim MycommandtreenodE_ As Integer
                Dim NumberOfcommandtreenodeS_ As Integer = (myCommandsTreE_.Length - 1)
                Dim sO_ As New MyCommandItem
                Dim SearcHWordS_ As SearchWordCollection
                With SearcHWordS_


                    globalDisplayingSearchResultS_ = False
                    ' Punctuation is removed first from the DeSpace result, then stop words from
                    ' what remains. The two calls differ only in the list and the final flag.
                    searcHTexT_ = DeleteWordsInString(InvalidKeyWordS_, DeSpace(Form1.SearchToolStripTextBox.Text), False)
                    searcHTexT_ = DeleteWordsInString(InvalidSearcHWordS_, searcHTexT_, True)
                    ' If no words remain, no tree is searched, invalidSearchPhrasE_ stays empty,
                    ' and the outcome depends only on resultS_ as created.
                    StringToArray(searcHTexT_, .Item, 2)
                    If .Item.Length > 0 Then
                        ' SuggestedWords runs parallel to Item: index i holds the suggestions
                        ' fetched for search word i.
                        ReDim .SuggestedWords(.Item.Length - 1)
                        For iteM_ = 0 To .Item.Length - 1
                            .SuggestedWords(iteM_) = GetSuggestedWordsFromDatabase(.Item(iteM_))
                        Next

                        Form1.SearchResultToolStripLabel.Text = ""
                        lV_.Sorting = SortOrder.None
                        lV_.View = View.List
                        ' While the search runs, the list is cleared and shown in List view with a
                        ' blank row and a status row.
                        lV_.Clear()
                        lV_.Items.Add(" ")
                        ' A Tag of -1 means all categories. Any other value is used directly as an
                        ' index into myCommandsTreE_.
                        If CInt(Form1.SearchCategoryToolStripDropDownButton.Tag) <> -1 Then
                            lV_.Items.Add("  Searching For: """ & searcHTexT_ & """ Under '" & GetMyCommandTreeName(CInt(Form1.SearchCategoryToolStripDropDownButton.Tag), 1) & "' Category.")
                        Else
                            lV_.Items.Add("  Searching All Command Categories For: """ & searcHTexT_ & """")
                        End If
                        ' These inputs stay disabled for the whole search and are enabled again at
                        ' the end of the method.
                        Form1.SearchResultToolStripLabel.Text = "Searching..."
                        Form1.SearchToolStripGif.Visible = True
                        Form1.CancelSearchToolStripButton.Visible = True
                        Form1.MaximumDisplayToolStripTextBox.Enabled = False
                        Form1.SearchToolStripTextBox.Enabled = False
                        Form1.SearchToolStripButton.Enabled = False
                        Form1.SearchCategoryToolStripDropDownButton.Enabled = False
                        Form1.ShowCommandToolStripButton.Enabled = False


                        If CInt(Form1.SearchCategoryToolStripDropDownButton.Tag) <> -1 Then
                            MycommandtreenodE_ = CInt(Form1.SearchCategoryToolStripDropDownButton.Tag)
                            ' A non-empty return from the searcher is treated as the rejected
                            ' keyword text. Zeroing Count discards the results and routes to the
                            ' invalid-keywords message.
                            invalidSearchPhrasE_ = RecursiveCommandTreeSearcher(SearcHWordS_, myCommandsTreE_(MycommandtreenodE_), resultS_, sO_, MycommandtreenodE_)
                            If Len(invalidSearchPhrasE_) > 0 Then
                                resultS_.Count = 0
                            End If

                        Else

                            ' Every tree is searched in index order into the same collection. The
                            ' first non-empty return ends the loop and also discards the hits from
                            ' trees already searched.
                            For MycommandtreenodE_ = 0 To NumberOfcommandtreenodeS_
                                invalidSearchPhrasE_ = RecursiveCommandTreeSearcher(SearcHWordS_, myCommandsTreE_(MycommandtreenodE_), resultS_, sO_, MycommandtreenodE_)
                                If Len(invalidSearchPhrasE_) > 0 Then
                                    resultS_.Count = 0
                                    Exit For
                                End If
                            Next
                        End If

                    End If

                    If resultS_.Count > 0 Then
                        ' Painting and layout stay suspended while the list is rebuilt. The
                        ' matching EndUpdate and ResumeLayout calls come after the If and run on
                        ' both branches.
                        Form1.SearchListView.SuspendLayout()
                        Form1.SearchListView.BeginUpdate()
                        ' Duplicates are marked before any row is built. Marked results get no
                        ' row, and the total in the label counts only results without duplicates.
                        MarkDuplicateResults(resultS_)
                        lV_.Clear()
                        lV_.View = View.Details
                        ' At insert time each item's text is its ranking string, so the descending
                        ' sort puts the rows with the highest counts first.
                        lV_.Sorting = SortOrder.Descending
                        lV_.Columns.Add("SN", 40)
                        lV_.Columns.Add("Command Name", 228)
                        lV_.Columns.Add("Description", 500)

                        For M_ = 0 To resultS_.Count - 1
                            If resultS_.Item(M_).IsDuplicate = False Then
                                Listviewitem_ = New ListViewItem
                                stringToDisplaY_ = ComposeSearchResultRankingString(resultS_.Item(M_))
                                Listviewitem_.Text = stringToDisplaY_
                                Listviewitem_.SubItems.Add(resultS_.Item(M_).CommandName)
                                Listviewitem_.SubItems.Add(resultS_.Item(M_).Description)
                                ' The ranking string is also kept as a fourth value beyond the
                                ' three columns, so it stays on the item after Text is replaced by
                                ' the row number.
                                Listviewitem_.SubItems.Add(stringToDisplaY_)
                                Listviewitem_.Tag = resultS_.Item(M_)
                                lV_.Items.Add(Listviewitem_)
                            End If
                        Next
                        If lV_.Items.Count <> 0 Then
                            For L_ = 0 To lV_.Items.Count - 1
                                ' Rows are already ranked, so cutting from the end keeps the top
                                ' N. With a limit of 3 and 5 rows, indices 4 and 3 are removed and
                                ' rows 0 to 2 are numbered 1 to 3. A limit of 0 or less removes
                                ' every row. Text that is not a number, an empty box too, sets
                                ' no limit.
                                If IsNumeric(Form1.MaximumDisplayToolStripTextBox.Text) AndAlso L_ > (CInt(Form1.MaximumDisplayToolStripTextBox.Text) - 1) Then
                                    ' Rows are removed from the last index down to L_, so the
                                    ' indices still to be removed stay valid after each removal.
                                    For O_ = lV_.Items.Count - 1 To L_ Step -1
                                        lV_.Items.RemoveAt(O_)
                                    Next
                                    ' The loop's upper bound was fixed at the original row count,
                                    ' so the loop must stop here or it would index rows that were
                                    ' just removed.
                                    Exit For
                                Else
                                    ' The ranking key shown in the SN column is replaced by a
                                    ' 1-based rank number (the Integer is converted to text).
                                    lV_.Items(L_).Text = L_ + 1
                                End If
                            Next

                            ' Example: a limit of 3 with 5 distinct results shows "Displaying 3/5
                            ' Matches.". Items.Count was checked before trimming, so a limit of 0
                            ' still reaches this line, reports 0 of N and sets the flag.
                            Form1.SearchResultToolStripLabel.Text = "Displaying " & lV_.Items.Count & "/" & resultS_.CountWithoutDuplicates & " Matches."
                            globalDisplayingSearchResultS_ = True
                        End If
                    Else
                        Form1.SearchResultToolStripLabel.Text = ""
                        Form1.SearchListView.Clear()
                        ' The cancel flag is checked only when no results remain, and it takes
                        ' priority over the invalid-keyword and no-result messages.
                        If globalCancelCommandSearcH_ = True Then
                            lV_.Items.Add("Search Canceled.")
                        Else
                            If Len(invalidSearchPhrasE_) > 0 Then
                                lV_.Items.Add(" ")
                                lV_.Items.Add("  Your Search Keywords: """ & invalidSearchPhrasE_ & """ are Invalid.")
                                lV_.Items.Add("  Ensure your search keywords are at least two characters long.")
                                lV_.Items.Add("  Also, Avoid using Prepositions and Conjunctions because they will be Ignored anyway.")
                            Else
                                lV_.Items.Add(" ")
                                lV_.Items.Add("  No results were found for: """ & Trim(Form1.SearchToolStripTextBox.Text) & """")
                                If CInt(Form1.SearchCategoryToolStripDropDownButton.Tag) <> -1 Then
                                    lV_.Items.Add("  Try substituting the keywords in your phrase or Set the Command Category to 'All Categories'")
                                Else
                                    lV_.Items.Add("  Try substituting the keywords in your phrase.")
                                End If
                            End If
                        End If
                    End If


                    lV_.EndUpdate()
                    lV_.ResumeLayout()
                End With
            End With
        End If

        Form1.SearchToolStripGif.Visible = False
        Form1.CancelSearchToolStripButton.Visible = False
        ' The cancel flag is reset here so that the next search starts uncancelled.
        globalCancelCommandSearcH_ = False
        Form1.MaximumDisplayToolStripTextBox.Enabled = True
        Form1.SearchToolStripTextBox.Enabled = True
        Form1.SearchCategoryToolStripDropDownButton.Enabled = True
        ' The search button is re-enabled only when the box has text. This uses the untrimmed
        ' length, unlike the check at the start of the method.
        If Len(Form1.SearchToolStripTextBox.Text) > 0 Then Form1.SearchToolStripButton.Enabled = True
    End Function

#Region "Search: Navigate to Command From Navigation History"
    ''' <summary>
    ''' Acts only when exactly one execution-history row is selected. It first records the current
    ''' position when that position is non-empty and differs from the selected row's text. It then
    ''' jumps to the selected entry with history capture switched off, switches capture back on, and
    ''' repopulates the next list view.
    ''' </summary>
    Public Function NavigateToCommandFromNavigationHistory() As Integer
        If Form1.ExecutionHistoryListView.SelectedIndices.Count = 1 Then
            Dim commandstringtocompare As String = BuildCommandString(1, 0)

            ' Under Option Compare Text, both string comparisons here ignore case, so a command
            ' string that differs only in letter case counts as the same.
            If commandstringtocompare <> Form1.ExecutionHistoryListView.SelectedItems(0).Text And commandstringtocompare <> vbNullString Then CaptureNavigationHistory(False)

            ' Compares the newest navigation-history entry with the selected execution entry. When
            ' they match, the navigation-history controls are flagged for an update.
            If globalNavigationHistoryTreE_.Branch(0).InternalSyntax = globalExecutionHistoryTreE_.Branch(Form1.ExecutionHistoryListView.SelectedItems(0).Index).InternalSyntax Then
                globalUpdateNavigationHistoryControlS_ = True

            End If
            ' Capture is held False only across the GoToExecutionHistory call and is set back to
            ' True straight after it.
            globalCaptureNavigationHistorY_ = False
            Form1.MainTabControl.SelectedIndex = 0
            GoToExecutionHistory(Form1.ExecutionHistoryListView.SelectedIndices.Item(0))
            globalCaptureNavigationHistorY_ = True
            ExposeAndPopulateNextListview(1, 0, True)
        End If
    End Function
#End Region

#Region "Search: Navigate to Command From Search Result()"
    ''' <summary>
    ''' IndexOfLevel(0) is the command tree index, and the later entries are item indices along the
    ''' path, ending at the first -1 or at the end of the array. If this path differs from the
    ''' current position, the current position is captured into history first. Each level is then
    ''' set in turn with the path built so far.
    ''' </summary>
    Public Function NavigateToCommandFromSearchResult(ByRef resulT_ As SearchResult) As Integer
        Dim commanditemcollectioN_ As MyCommandItemCollection
        Dim tagsvariablE_ As Integer = resulT_.IndexOfLevel(0)

        ' Declared with upper bound 6, so it has seven slots, indices 0 to 6. It is filled with
        ' the current navigated indices for the comparison below.
        Dim currentmycommandtreenodeindiceS_(6) As Integer
        GetCurrentMyCommandsTreeNavigatedIndices(currentmycommandtreenodeindiceS_)

        If CompareIntegerArrays(resulT_.IndexOfLevel, currentmycommandtreenodeindiceS_) = False Then
            CaptureNavigationHistory(False)
        End If

        With Form1

            globalCurrentMyListviewTreeIndeX_ = tagsvariablE_
        End With

        Dim currentmyCommandtreelevel As Integer = 0
        Dim localCurrentMyListviewTreeIndexS_() As Integer

        ' Example: with IndexOfLevel {2, 4, 1, -1}, the tree index is 2. Level 1 passes the path
        ' (0, 4), level 2 passes (0, 4, 1), and level 3 meets -1 and stops. Slot 0 of the local
        ' path is never assigned, so it stays 0.
        For currentmyCommandtreelevel = 1 To resulT_.IndexOfLevel.Length - 1
            If resulT_.IndexOfLevel(currentmyCommandtreelevel) = -1 Then Exit For
            ' ReDim Preserve grows the path by one slot for each level and keeps the indices
            ' already set for higher levels.
            ReDim Preserve localCurrentMyListviewTreeIndexS_(currentmyCommandtreelevel)
            localCurrentMyListviewTreeIndexS_(currentmyCommandtreelevel) = resulT_.IndexOfLevel(currentmyCommandtreelevel)
            ' One collection value is reused for all levels. Only its CurrentlySelectedItemIndex
            ' is updated before each navigation call.
            commanditemcollectioN_.CurrentlySelectedItemIndex = resulT_.IndexOfLevel(currentmyCommandtreelevel)
            SetCurrentMyCommandTreeNavigation(tagsvariablE_, currentmyCommandtreelevel, localCurrentMyListviewTreeIndexS_, commanditemcollectioN_, True, True)
        Next

        ' The update flag is set before the list is repopulated, and the repopulate flag is
        ' cleared only after ExposeAndPopulateNextListview returns.
        globalUpdateNavigationHistoryControlS_ = True
        Form1.MainTabControl.SelectedIndex = 0
        ExposeAndPopulateNextListview(1, 0, True)
        globalRepopulateLastListvieW_ = False

    End Function
#End Region
#End Region

    ''' <summary>
    ''' Joins the DisplayName of every element of Item with single spaces. Count only decides
    ''' whether to build the string, and a Count of 0 returns an empty string. Trim removes the
    ''' leading separator, so "Red" and "Blue" give "Red Blue". It also strips any spaces at the
    ''' start of the first name and the end of the last.
    ''' </summary>
    Public Function ComboboxItemDisplayNamesToString(ByVal itemS_ As MyComboBoxItemsStruct) As String
        If itemS_.Count > 0 Then
            Dim displayStrinG As String = ""
            For I_ = 0 To itemS_.Item.Length - 1
                displayStrinG &= " " & itemS_.Item(I_).DisplayName
            Next
            ComboboxItemDisplayNamesToString = Trim(displayStrinG)
        Else
            ComboboxItemDisplayNamesToString = ""
        End If
    End Function
#End Region

End Module
