Imports VellaRen.Declarations

''' <summary>
''' The Search tab: words of the commands' names and descriptions, linked to their other forms by
''' the word-form dictionary (SearchDict.txt), the category filter, the maximum results, Show and
''' Cancel.
''' </summary>
Public Class SearchTests

    ' Types the words, picks the category by its menu text and the maximum results, then clicks
    ' Search as the user does.
    Private Function Search(ByVal words_ As String, ByVal category_ As String, ByVal maximum_ As String) As VellaRen.Form1
        Dim form_ = MainForm
        ' Index 3 is the Search tab; the Show test checks the switch back to 0.
        form_.MainTabControl.SelectedIndex = 3
        For Each item_ As ToolStripItem In form_.SearchCategoryToolStripDropDownButton.DropDownItems
            ' Only an exact text match is clicked. If no item matches, the category chosen by the
            ' previous search stays in force.
            If item_.Text = category_ Then item_.PerformClick()
        Next
        ' The maximum is given as text; an empty or non-numeric value sets no limit, as the
        ' maximum test shows.
        form_.MaximumDisplayToolStripTextBox.Text = maximum_
        form_.SearchToolStripTextBox.Text = words_
        form_.SearchToolStripButton.PerformClick()
        Return form_
    End Function

    Private Function RowNames(ByVal form_ As VellaRen.Form1) As List(Of String)
        Dim names_ As New List(Of String)
        For Each row_ As ListViewItem In form_.SearchListView.Items
            ' Result rows carry the command name in their second column. Rows with a single
            ' column, such as the messages, give their own text.
            names_.Add(If(row_.SubItems.Count > 1, row_.SubItems(1).Text, row_.Text))
        Next
        Return names_
    End Function

    <Fact>
    Public Sub APresentParticipleFindsTheCommandThroughTheDictionaryAndShowTakesTheBuilderThere()
        ' "renaming" is in no command's text: only the dictionary row rename links it to them.
        Dim form_ = Search("renaming", "File/Folder", "50")
        Dim names_ = RowNames(form_)
        Assert.Contains("Rename", names_)
        ' The label reads shown/total; with a maximum of 50 nothing is cut, so both numbers are
        ' the row count.
        Assert.Equal("Displaying " & names_.Count & "/" & names_.Count & " Matches.", form_.SearchResultToolStripLabel.Text)

        form_.SearchListView.Items(names_.IndexOf("Rename")).Selected = True
        Assert.True(form_.ShowCommandToolStripButton.Enabled)
        form_.ShowCommandToolStripButton.PerformClick()
        Assert.Equal(0, form_.MainTabControl.SelectedIndex)
        ' Show switches to the builder tab and selects the found command in the first list.
        Assert.Equal("Rename", form_.CommandsListView1.SelectedItems(0).Text)
    End Sub

    <Fact>
    Public Sub SuggestedWordsAreTheOtherFormsOfTheRowThatHoldsTheWordInAnyColumnOrListPlace()
        Dim form_ = MainForm
        ' The searched form is left out and the other forms of its row follow in the row's order.
        ' A word found in no row gives an empty string.
        Assert.Equal("renaming,renames", VellaRen.Core_Functions.GetSuggestedWordsFromDatabase("rename"))
        Assert.Equal("rename,renaming", VellaRen.Core_Functions.GetSuggestedWordsFromDatabase("renames"))
        Assert.Equal("index,indexing,indexes", VellaRen.Core_Functions.GetSuggestedWordsFromDatabase("indices"))
        ' the last word of a list: cancelling,canceling
        Assert.Equal("cancel,cancels,cancelling,cancels", VellaRen.Core_Functions.GetSuggestedWordsFromDatabase("canceling"))
        Assert.Equal("", VellaRen.Core_Functions.GetSuggestedWordsFromDatabase("qzxv"))
    End Sub

    <Fact>
    Public Sub SearchesThatFindNothingSayWhyAndAnEmptyBoxSearchesNothing()
        ' A phrase of only common words and punctuation finds nothing and lists the message rows
        ' instead.
        Dim form_ = Search("the of ,", "All Categories", "50")
        Assert.Contains("  No results were found for: ""the of ,""", RowNames(form_))
        form_.SearchListView.Items(1).Selected = True
        ' Selecting a message row leaves Show disabled, since it names no command.
        Assert.False(form_.ShowCommandToolStripButton.Enabled)

        Search("qzxvbn", "Disk/Data", "50")
        Assert.Contains("  Try substituting the keywords in your phrase or Set the Command Category to 'All Categories'", RowNames(form_))

        ' Enter in an empty box
        Dim before_ = RowNames(form_)
        form_.SearchToolStripTextBox.Text = ""
        ' FindCommand with an empty box keeps the previous rows and disables the Search button.
        VellaRen.Core_Functions.FindCommand()
        Assert.Equal(before_, RowNames(form_))
        Assert.False(form_.SearchToolStripButton.Enabled)
    End Sub

    <Fact>
    Public Sub TheMaximumCutsTheResultsAndTextThatIsNoNumberSetsNoLimit()
        Dim form_ = Search("renaming", "File/Folder", "50")
        Dim all_ = RowNames(form_).Count
        Assert.True(all_ > 2)

        Search("renaming", "File/Folder", "2")
        ' A maximum of 2 shows two rows, while the label still counts every match, for example
        ' 2/5.
        Assert.Equal(2, RowNames(form_).Count)
        Assert.Equal("Displaying 2/" & all_ & " Matches.", form_.SearchResultToolStripLabel.Text)

        For Each text_ As String In {"", "ab"}
            Search("renaming", "File/Folder", text_)
            Assert.Equal(all_, RowNames(form_).Count)
        Next
    End Sub

    <Fact>
    Public Sub ACancelledSearchSaysSoAndTheNextSearchRuns()
        Dim form_ = MainForm
        ' The cancel flag is set before searching. The search reports only the cancel and clears
        ' the flag, so the next search runs in full.
        globalCancelCommandSearcH_ = True
        Search("renaming", "All Categories", "50")
        Assert.Equal({"Search Canceled."}, RowNames(form_).ToArray)
        Assert.False(globalCancelCommandSearcH_)

        Search("renaming", "All Categories", "50")
        Assert.Contains("Rename", RowNames(form_))
    End Sub

    <Fact>
    Public Sub ACommandFoundSeveralTimesIsShownAndCountedOnce()
        Dim form_ = Search("renaming", "All Categories", "50")
        Dim names_ = RowNames(form_)
        ' A command matched through several words or categories must appear once, and the label's
        ' counts must equal the number of distinct rows.
        Assert.Equal(names_.Count, names_.Distinct.Count)
        Assert.Equal("Displaying " & names_.Count & "/" & names_.Count & " Matches.", form_.SearchResultToolStripLabel.Text)
    End Sub

End Class
