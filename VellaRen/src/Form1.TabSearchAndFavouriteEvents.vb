' Event handlers for the main form's search, history and favourites tabs. They pass UI events on
' to shared form routines and keep the toolbar buttons enabled to match the current selection.
' Favourites are strings in My.Settings.Favourites, each holding named objects (Description,
' Syntax, Category, Rank, UUID). These are read with GetObjectFromString and rebuilt with
' InsertObjectIntoSring and ReplaceObjectInString, and list view items point back to their entries
' through the UUID in their Tag. Every change this file makes to that collection is followed by
' ProcessAndDisplayFavourites to rebuild the list. Option Compare Text makes every string
' comparison with = here case-insensitive, including category names and UUIDs.
Option Compare Text

Imports VellaRen.Declarations
Imports VellaRen.Interface_Functions
Imports System.Resources
Imports Alnerel
Imports System.Management
Imports System.Security.Cryptography

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Counts ticks and, once the count passes 5 (the sixth tick), appends one line break to the
    ''' trace box, scrolls it into view, stops the timer and resets the count to 0. The count is
    ''' reset on every run, so the next start of the timer waits six more ticks.
    ''' </summary>
    Private Sub ExecutionTracingTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExecutionTracingTimer.Tick
        executionTracingTimerCounteR_ = executionTracingTimerCounteR_ + 1
        If executionTracingTimerCounteR_ > 5 Then
            ' The flag is true only while this handler appends the newline and moves the caret,
            ' and it is false again before the handler returns.
            executionTracingNewlineModificatioN_ = True
            ExecutionTracingTimer.Stop()
            ExecutionTracingTextBox2.Text = ExecutionTracingTextBox2.Text & vbCrLf
            ' After vbCrLf is appended, TextLength - 1 puts the caret between the CR and the LF.
            ' For an empty box the length becomes 2 and the caret goes to 1, so the value is never
            ' negative here.
            ExecutionTracingTextBox2.SelectionStart = ExecutionTracingTextBox2.TextLength - 1
            ExecutionTracingTextBox2.ScrollToCaret()
            executionTracingTimerCounteR_ = 0
            executionTracingNewlineModificatioN_ = False
        End If
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click

    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click


    End Sub

    Private Sub TabPage4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage4.Click

    End Sub

    Private Sub CommandSearchTextBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Each list and the tab control route mouse entry to the same ProcessMouseEnterEvents routine,
    ''' so hover behaviour is kept in one place.
    ''' </summary>
    Private Sub MainTabControl_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MainTabControl.MouseEnter
        ProcessMouseEnterEvents()
    End Sub

    Private Sub MainTabControl_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MainTabControl.SelectedIndexChanged
        ' A Static local keeps its value between calls, so the favourites set-up below runs only
        ' on the first switch to that tab for this form instance. Later switches leave the
        ' category and list as the user left them.
        Static chageToFavouriteTabDetected As Boolean = True

        ' Toolbar state and layout are refreshed before the per-tab work, on every tab change,
        ' whatever tab is chosen.
        ProcessMainToolbarButtonState()

        ProcessMainTabControlLayout()

        Select Case MainTabControl.SelectedIndex
            Case 3 ' search
                ' The search tab puts focus in the search box. With no results listed, it also
                ' clears the result label and disables Show Command, because there is no item to
                ' navigate to.
                SearchToolStripTextBox.Focus()
                If SearchListView.Items.Count = 0 Then
                    SearchResultToolStripLabel.Text = ""
                    ShowCommandToolStripButton.Enabled = False
                End If
            Case 0 ' command

            Case 1 'history
                ' Reruns the history list's selection handler with Nothing for both arguments, so
                ' whatever it derives from the current selection is refreshed on entering the tab.
                HistoryListView_SelectedIndexChanged(Nothing, Nothing)
            Case 2 ' favourite

                If chageToFavouriteTabDetected = True Then
                    ' the first switch to the favourites tab lands on the last
                    ' favourite category the user had selected

                    If Len(My.Settings.LastFavouriteCategory) > 0 Then
                        For n = 0 To FavouritesCategoryToolStripDropDownButton.DropDownItems.Count - 1
                            ' The match with the saved category name ignores case because of
                            ' Option Compare Text. PerformClick reuses the drop-down item's own
                            ' click handling rather than setting the category here. With no match,
                            ' no item is clicked.
                            If My.Settings.LastFavouriteCategory = FavouritesCategoryToolStripDropDownButton.DropDownItems(n).Text Then
                                FavouritesCategoryToolStripDropDownButton.DropDownItems(n).PerformClick()
                                Exit For
                            End If
                        Next
                    End If
                    ' Runs whether or not a saved category was found, so the list is always filled
                    ' on the first visit.
                    ProcessAndDisplayFavourites()
                    chageToFavouriteTabDetected = False
                End If
        End Select

    End Sub

    Private Sub ActiveDirectoryCommandsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub AvailabilityScalabilityToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub DiskDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub FileFoldersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub BackListButton_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackListButton.MouseLeave


    End Sub

    Private Sub ForwardListButton_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ForwardListButton.MouseLeave

    End Sub

    Private Sub PictureBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox.Click

    End Sub

    Private Sub PictureBox_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox.MouseLeave

    End Sub


    Private Sub BackForwardNavigationListBox_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackForwardNavigationListBox.MouseLeave

    End Sub


    ''' <summary>
    ''' Releasing the mouse over any of the six command lists calls PassFocus.
    ''' </summary>
    Private Sub CommandsListView1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CommandsListView1.MouseUp
        PassFocus()
    End Sub
    Private Sub CommandsListView2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CommandsListView2.MouseUp
        PassFocus()
    End Sub
    Private Sub CommandsListView3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CommandsListView3.MouseUp
        PassFocus()
    End Sub
    Private Sub CommandsListView4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CommandsListView4.MouseUp
        PassFocus()
    End Sub
    Private Sub CommandsListView5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CommandsListView5.MouseUp
        PassFocus()
    End Sub
    Private Sub CommandsListView6_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CommandsListView6.MouseUp
        PassFocus()
    End Sub

    Private Sub CommandsListView1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandsListView1.MouseEnter
        ProcessMouseEnterEvents()
    End Sub
    Private Sub CommandsListView2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandsListView2.MouseEnter
        ProcessMouseEnterEvents()
    End Sub
    Private Sub CommandsListView3_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandsListView3.MouseEnter
        ProcessMouseEnterEvents()
    End Sub
    Private Sub CommandsListView4_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandsListView4.MouseEnter
        ProcessMouseEnterEvents()
    End Sub
    Private Sub CommandsListView5_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandsListView5.MouseEnter
        ProcessMouseEnterEvents()
    End Sub
    Private Sub CommandsListView6_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandsListView6.MouseEnter
        ProcessMouseEnterEvents()
    End Sub
    Private Sub LastCommandsListView_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles LastCommandsListView.MouseEnter
        ProcessMouseEnterEvents()
    End Sub

    Private Sub SearchToolStripTextBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SearchToolStripTextBox.KeyUp
        ' Key value 13 is Enter. Enter runs FindCommand whatever the text length, while the search
        ' button needs at least two characters.
        If e.KeyValue = 13 Then
            FindCommand()
        End If
    End Sub

    Private Sub SearchToolStripTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchToolStripTextBox.TextChanged
        ' The button is enabled only for two or more characters: "a" leaves it disabled, "ad"
        ' enables it.
        If SearchToolStripTextBox.Text.Length > 1 Then
            SearchToolStripButton.Enabled = True
        Else
            SearchToolStripButton.Enabled = False
        End If

    End Sub


    Private Sub SearchToolStripTextBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchToolStripTextBox.Click

    End Sub


    Private Sub SearchToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchToolStripButton.Click
        FindCommand()
    End Sub

    Private Sub ShowCommandToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowCommandToolStripMenuItem.Click
        ' Navigates to the first selected result using its Tag. SelectedItems(0) needs at least
        ' one selected item, or it throws.
        NavigateToCommandFromSearchResult(SearchListView.SelectedItems(0).Tag)
    End Sub

    Private Sub ShowCommandToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowCommandToolStripButton.Click
        NavigateToCommandFromSearchResult(SearchListView.SelectedItems(0).Tag)
    End Sub

    Private Sub SearchListView_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchListView.SelectedIndexChanged
        ' And evaluates both sides. The global flag must be true as well as a selection existing,
        ' so items listed while the flag is false never enable navigation.
        If SearchListView.SelectedItems.Count > 0 And globalDisplayingSearchResultS_ Then
            ShowCommandToolStripButton.Enabled = True
        Else
            ShowCommandToolStripButton.Enabled = False
        End If
    End Sub

    Private Sub SearchListView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchListView.DoubleClick
        ' Uses the same two conditions as the selection handler, so a double click navigates
        ' exactly when Show Command would be enabled.
        If SearchListView.SelectedItems.Count > 0 And globalDisplayingSearchResultS_ Then
            NavigateToCommandFromSearchResult(SearchListView.SelectedItems(0).Tag)
        End If
    End Sub

    Private Sub ExecHistoryExecuteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExecHistoryExecuteToolStripButton.Click
        ExecuteCMDForHistoryListView()
    End Sub

    Private Sub ShowCmdToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExecHistoryShowCmdToolStripButton.Click
        NavigateToCommandFromNavigationHistory()
    End Sub

    Private Sub ExecHistoryCopyToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExecHistoryCopyToolStripButton1.Click
        CopyText()
    End Sub

    Private Sub ExecHistoryClearToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExecHistoryClearToolStripButton.Click
        ' Reuses the menu item's clear handler with Nothing for both arguments, so the toolbar and
        ' menu clear the history the same way.
        ClearHistoryWindowToolStripMenuItem_Click(Nothing, Nothing)
    End Sub

    Private Sub CancelSearchToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelSearchToolStripButton.Click
        ' Only sets the shared cancel flag and hides the button. Stopping the search depends on
        ' the code that reads globalCancelCommandSearcH_.
        globalCancelCommandSearcH_ = True
        CancelSearchToolStripButton.Visible = False
    End Sub


    Private Sub HardwareDevicesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub InternetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub NetworkingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub PerformanceMonitoringToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub PrinterAndFaxToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ProcessAndServiceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub SecurityToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub SystemToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    Private Sub CurrentUserStatusBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CurrentUserStatusBox.Click

    End Sub

    Private Sub SearchTabToolStrip_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles SearchTabToolStrip.ItemClicked

    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        MsgBox("For best and quick results, restrict your keywords to three words or less. Examples: 'add user account', 'list domain controllers', 'show network statistics. Narrowing the search category will also improve perfromance.", MsgBoxStyle.Information, "Search Tips")
    End Sub

    ''' <summary>
    ''' Prepares the add-favourite dialog from the command currently built. The category matching
    ''' the command's category text is preselected, the syntax comes from
    ''' globalInternalFinalCommandStrinG_, and the description is empty with an execution count of
    ''' 0.
    ''' </summary>
    Private Sub AddToFavouritesToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddToFavouritesToolStripButton.Click
        ' There is no reset to -1 before this search, so with no matching category the combo keeps
        ' the selection left from the dialog's last use.
        For n = 0 To AddFavouriteDialog.AddFavouriteCategoryComboBox.Items.Count - 1
            If AddFavouriteDialog.AddFavouriteCategoryComboBox.Items(n).ToString = CommnadCategoryToolStripDropDownButton.Text Then
                AddFavouriteDialog.AddFavouriteCategoryComboBox.SelectedIndex = n
                Exit For
            End If
        Next
        AddFavouriteDialog.FavouriteSyntaxTextBox.Text = globalInternalFinalCommandStrinG_
        AddFavouriteDialog.FavouriteDescriptionTextBox.Text = ""
        AddFavouriteDialog.AddFavouriteExecutionsTextBox.Text = "0"
        AddFavouriteDialog.ShowDialog()
    End Sub
    Private Sub FavouritesCategoryToolStripDropDownButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FavouritesCategoryToolStripDropDownButton.Click
    End Sub
    Private Sub FavouritesListView_ItemSelectionChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs) Handles FavouritesListView.ItemSelectionChanged
    End Sub
    Private Sub FavouritesListView_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FavouritesListView.SelectedIndexChanged
        ' Toolbar button states are recalculated on every selection change, including when the
        ' selection becomes empty.
        ProcessFavouritesToolStripButtonsEnabledState()
    End Sub

    ''' <summary>
    ''' Runs the selected favourite's stored syntax and then raises its stored Rank by one. The list
    ''' is rebuilt and the same favourite is selected again if it is still shown.
    ''' </summary>
    Private Sub ExecuteFavouriteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExecuteFavouriteToolStripButton.Click
        Dim currentlySelectedFavouriteIndex As Integer = 0

        currentlySelectedFavouriteIndex = GetFavouriteCollectionIndexForCurrentlySelectedFavouritesListviewItem()

        Dim favouriteSyntaxLocaL As String = GetObjectFromString("Syntax", My.Settings.Favourites(currentlySelectedFavouriteIndex))

        ' Nothing runs and the rank is unchanged when the entry has an empty Syntax object.
        If Len(favouriteSyntaxLocaL) > 0 Then

            ' Both shared flags are set false just before ExecuteCMD, so they hold these values
            ' for the execution started here.
            globalCaptureExecutionHistorY_ = False

            globalFalseReturnPresS_ = False
            ExecuteCMD(Trim(favouriteSyntaxLocaL), False, True, False, OverwriteModeEnum.Default, "", True, False, True)

            'run rank maintenance routine here
            Dim foundLocalFavouriteItem As Integer
            Dim exeuctionRankLocal As String

            ' The rank is parsed as an integer, increased, then left-padded with zeros to ten
            ' characters. For example, "0000000041" becomes 41 + 1 = 42, the String "42", and
            ' after 10 - 2 = 8 loop passes "0000000042". Fixed width keeps text order of ranks the
            ' same as numeric order.
            exeuctionRankLocal = CInt(GetObjectFromString("Rank", My.Settings.Favourites(currentlySelectedFavouriteIndex))) + 1
            For t = 1 To 10 - Len(exeuctionRankLocal)
                exeuctionRankLocal = "0" & exeuctionRankLocal
            Next
            ' Only the Rank object inside the entry is replaced. Syntax, category, description and
            ' UUID stay as they were.
            My.Settings.Favourites(currentlySelectedFavouriteIndex) = ReplaceObjectInString("Rank", My.Settings.Favourites(currentlySelectedFavouriteIndex), InsertObjectIntoSring("Rank", "", exeuctionRankLocal))

            ProcessAndDisplayFavourites()

            ' The entry is looked up by its full new string because the rank just changed it. A
            ' result of -1 means it is not in the rebuilt list, for example when another category
            ' is shown.
            foundLocalFavouriteItem = GetListviewIndexForFavouriteCollectionItem(My.Settings.Favourites(currentlySelectedFavouriteIndex))

            If foundLocalFavouriteItem <> -1 Then
                FavouritesListView.Items(foundLocalFavouriteItem).Selected = True
            End If
        End If

    End Sub

    Private Sub AddFavouriteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddFavouriteToolStripButton.Click
        ' Clearing the selection first means a category with no match (such as the combined view)
        ' leaves the combo empty, instead of keeping an earlier choice.
        AddFavouriteDialog.AddFavouriteCategoryComboBox.SelectedIndex = -1
        For n = 0 To AddFavouriteDialog.AddFavouriteCategoryComboBox.Items.Count - 1
            If AddFavouriteDialog.AddFavouriteCategoryComboBox.Items(n).ToString = FavouritesCategoryToolStripDropDownButton.Text Then
                AddFavouriteDialog.AddFavouriteCategoryComboBox.SelectedIndex = n
                Exit For
            End If
        Next

        AddFavouriteDialog.FavouriteSyntaxTextBox.Text = ""
        AddFavouriteDialog.FavouriteDescriptionTextBox.Text = ""
        AddFavouriteDialog.AddFavouriteExecutionsTextBox.Text = "0"
        AddFavouriteDialog.ShowDialog()
    End Sub

    ''' <summary>
    ''' Fills the shared add-favourite dialog from the selected entry. On OK, the entry's four
    ''' editable objects are replaced while it keeps its place in the collection.
    ''' </summary>
    Private Sub EditFavouriteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditFavouriteToolStripButton.Click
        Dim currentlySelectedFavouriteIndex As Integer = 0
        currentlySelectedFavouriteIndex = GetFavouriteCollectionIndexForCurrentlySelectedFavouritesListviewItem()

        Dim childValueHolder As String
        Dim rankValueHolder As String

        ' An index of -1 means no selected favourite could be matched to the collection, so no
        ' dialog is shown.
        If currentlySelectedFavouriteIndex <> -1 Then
            For n = 0 To AddFavouriteDialog.AddFavouriteCategoryComboBox.Items.Count - 1
                If AddFavouriteDialog.AddFavouriteCategoryComboBox.Items(n).ToString = GetObjectFromString("Category", My.Settings.Favourites(currentlySelectedFavouriteIndex)) Then
                    AddFavouriteDialog.AddFavouriteCategoryComboBox.SelectedIndex = n
                    Exit For
                End If
            Next
            AddFavouriteDialog.FavouriteSyntaxTextBox.Text = GetObjectFromString("Syntax", My.Settings.Favourites(currentlySelectedFavouriteIndex))
            AddFavouriteDialog.FavouriteDescriptionTextBox.Text = GetObjectFromString("Description", My.Settings.Favourites(currentlySelectedFavouriteIndex))
            ' CInt removes the stored zero padding, so "0000000007" is shown as "7". The padding
            ' is added back when the dialog is accepted.
            AddFavouriteDialog.AddFavouriteExecutionsTextBox.Text = CInt(GetObjectFromString("Rank", My.Settings.Favourites(currentlySelectedFavouriteIndex))).ToString

            ' The flag is true only while the dialog is open for an edit. It is reset to False
            ' after the If, whatever the dialog result.
            globalEditingFavouriteIteM_ = True
            If AddFavouriteDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                'current item is still selected so write a new favourite item in the same
                ' collection position as this entry
                childValueHolder = ""
                childValueHolder = childValueHolder & InsertObjectIntoSring("Description", "", AddFavouriteDialog.FavouriteDescriptionTextBox.Text)
                childValueHolder = childValueHolder & InsertObjectIntoSring("Syntax", "", AddFavouriteDialog.FavouriteSyntaxTextBox.Text)
                ' SelectedItem.ToString needs a category to be selected when OK is pressed.
                childValueHolder = childValueHolder & InsertObjectIntoSring("Category", "", AddFavouriteDialog.AddFavouriteCategoryComboBox.SelectedItem.ToString)
                rankValueHolder = AddFavouriteDialog.AddFavouriteExecutionsTextBox.Text
                ' Pads the typed count to ten characters: "12" gets eight zeros, giving
                ' "0000000012". Input of ten or more characters makes the loop run zero times and
                ' is kept as typed.
                For t = 1 To 10 - Len(rankValueHolder)
                    rankValueHolder = "0" & rankValueHolder
                Next
                childValueHolder = childValueHolder & InsertObjectIntoSring("Rank", "", rankValueHolder)

                ' Each editable object is removed by replacing it with an empty string, and the
                ' new ones are appended. Any other object in the entry, such as its UUID, is kept,
                ' so the list item still maps to it by Tag.
                My.Settings.Favourites(currentlySelectedFavouriteIndex) = ReplaceObjectInString("Description", My.Settings.Favourites(currentlySelectedFavouriteIndex), "")
                My.Settings.Favourites(currentlySelectedFavouriteIndex) = ReplaceObjectInString("Syntax", My.Settings.Favourites(currentlySelectedFavouriteIndex), "")
                My.Settings.Favourites(currentlySelectedFavouriteIndex) = ReplaceObjectInString("Category", My.Settings.Favourites(currentlySelectedFavouriteIndex), "")
                My.Settings.Favourites(currentlySelectedFavouriteIndex) = ReplaceObjectInString("Rank", My.Settings.Favourites(currentlySelectedFavouriteIndex), "")

                My.Settings.Favourites(currentlySelectedFavouriteIndex) += childValueHolder
                ProcessAndDisplayFavourites()
                ' The rebuilt list is searched by the new stored string so the edited entry can be
                ' reselected, unless its new category is not the one shown.
                If GetListviewIndexForFavouriteCollectionItem(My.Settings.Favourites(currentlySelectedFavouriteIndex)) <> -1 Then FavouritesListView.Items(GetListviewIndexForFavouriteCollectionItem(My.Settings.Favourites(currentlySelectedFavouriteIndex))).Selected = True
            End If
        End If

        globalEditingFavouriteIteM_ = False
    End Sub

    Private Sub DeleteFavouriteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteFavouriteToolStripButton.Click
        ' The toolbar is disabled while entries are removed, so its buttons cannot start another
        ' change in the middle of the loop.
        FavouritesToolStrip.Enabled = False
        For n = 0 To Me.FavouritesListView.SelectedItems.Count - 1
            For p = 0 To My.Settings.Favourites.Count - 1
                ' Each selected item's Tag is matched to the collection entry with the same UUID,
                ' ignoring case. The list view is not rebuilt until the loops finish, so
                ' SelectedItems stays stable throughout.
                If FavouritesListView.SelectedItems(n).Tag.ToString = GetObjectFromString("UUID", My.Settings.Favourites(p)) Then
                    My.Settings.Favourites.RemoveAt(p)
                    ' Leaving right after RemoveAt is needed because the removal shifts later
                    ' entries down, while the loop's upper bound was fixed at its start.
                    Exit For
                End If
            Next
        Next
        FavouritesToolStrip.Enabled = True
        ProcessAndDisplayFavourites()
    End Sub

    Private Sub ClearFavouritesToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearFavouritesToolStripButton.Click

        FavouritesToolStrip.Enabled = False
        ' The combined category text clears the whole collection. Any other category removes only
        ' the entries whose UUIDs match items currently in the list, which is what that category
        ' displays.
        If FavouritesCategoryToolStripDropDownButton.Text = "All Categories" Then
            If MsgBox("Are You Sure You Want to Delete All Favourite Commands?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                My.Settings.Favourites.Clear()
                ProcessAndDisplayFavourites()
            End If
        Else
            If MsgBox("Are You Sure You Want to Delete All " & FavouritesCategoryToolStripDropDownButton.Text & " Favourite Commands?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                For p = 0 To FavouritesListView.Items.Count - 1

                    For n = 0 To My.Settings.Favourites.Count - 1
                        ' As in delete, each listed item removes the first entry with the same
                        ' UUID, then the inner loop ends because the collection has shrunk.
                        If FavouritesListView.Items(p).Tag.ToString = GetObjectFromString("UUID", My.Settings.Favourites(n)) Then
                            My.Settings.Favourites.RemoveAt(n)
                            Exit For
                        End If
                    Next
                Next
                ProcessAndDisplayFavourites()
            End If
        End If
        ' Reached after either answer, so the toolbar, disabled while the question was shown, is
        ' always enabled again.
        FavouritesToolStrip.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' When the global flag is false, ticks do nothing and the timer keeps running.
        If globalEvaluationSwitcH_ Then
            ' Static, so the count survives between ticks. Each tick swaps both labels between red
            ' and black, and after 10 swaps the timer stops with the count back at 0. An even
            ' number of swaps leaves the labels the colour they had before the first tick.
            Static switchingCounteR As Integer = 0
            If ExecutionsLabel.ForeColor = Color.Red Then
                ExecutionsLabel.ForeColor = Color.Black
                TotalExecutionsStatus.ForeColor = Color.Black
            Else
                ExecutionsLabel.ForeColor = Color.Red
                TotalExecutionsStatus.ForeColor = Color.Red
            End If
            switchingCounteR = switchingCounteR + 1
            If switchingCounteR = 10 Then
                switchingCounteR = 0
                Timer1.Stop()
            End If
        End If
    End Sub

    Private Sub CommandsListView1_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandsListView1.VisibleChanged
    End Sub

    Private Sub UnlockCXMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnlockCXMenuItem.Click
        ProcessEvaluationDialogs(True)
    End Sub

    Private Sub HelpMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpMenuItem.Click

    End Sub

    Private Sub Form1_RightToLeftLayoutChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RightToLeftLayoutChanged
    End Sub

End Class
