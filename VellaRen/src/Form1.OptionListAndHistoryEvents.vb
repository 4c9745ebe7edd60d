' Handles the selection, check, key and mouse events for the fifth and sixth command list views,
' the last (option) list view and the execution history list view. A selection in a numbered
' command list view stores its row, writes the chosen command item index into the command tree at
' that depth, and makes that level's sub-collection the current branch before
' ProcessCommandsListviews(n) runs. The last list view's check and selection handlers update flags
' on items of that current branch, set global request flags, and then call
' ProcessLastCommandsListView. Programmatic changes to Checked, Selected or the input check box
' are wrapped in globalCallFrom… flags set to True and back to False, so the events they raise in
' turn can tell where they came from. The history handlers enable toolbar buttons by selection
' count and run the selected entry.
Imports alnerel

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    Public Sub CommandsListView5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommandsListView5.SelectedIndexChanged

        ' Tracing comes in pairs under one name: True on entry, False on exit.
        If globalExecutionTracingEnableD_ Then Call ProcessExecutionTracing("CommandsListView5_SelectedIndexChanged", True)

        ' WinForms raises SelectedIndexChanged for the deselect half of a selection change as
        ' well, with SelectedItems empty; that call does nothing here.
        If CommandsListView5.SelectedItems.Count > 0 Then

            ' Picking the row that is already selected returns before history capture and before
            ' any tree state changes.
            If globalIndexOfPreviouslySelectedItemInListvieW_(5) = CommandsListView5.SelectedItems(0).Index Then
                Exit Sub
            End If

            ' History is captured while globalIndexOfCurrentlySelectedItemInListvieW_(5) still
            ' holds the old row, since the assignment comes after it.
            Call ProcessCommandsListviewsNavHistoryCapture(5)

            globalIndexOfCurrentlySelectedItemInListvieW_(5) = CommandsListView5.SelectedItems(0).Index

            ' Each level's row is mapped to its command item index through the row's Tag, not its
            ' position. Levels 1 to 4 must each hold a valid selected row index here, because
            ' these lookups have no -1 check.
            Dim ilv1_CommandItemIndex As Integer = CommandsListView1.Items(globalIndexOfCurrentlySelectedItemInListvieW_(1)).Tag.MyCommandItemIndex
            Dim ilv2_CommandItemIndex As Integer = CommandsListView2.Items(globalIndexOfCurrentlySelectedItemInListvieW_(2)).Tag.MyCommandItemIndex
            Dim ilv3_CommandItemIndex As Integer = CommandsListView3.Items(globalIndexOfCurrentlySelectedItemInListvieW_(3)).Tag.MyCommandItemIndex
            Dim ilv4_CommandItemIndex As Integer = CommandsListView4.Items(globalIndexOfCurrentlySelectedItemInListvieW_(4)).Tag.MyCommandItemIndex
            Dim ilv5_CommandItemIndex As Integer = CommandsListView5.Items(globalIndexOfCurrentlySelectedItemInListvieW_(5)).Tag.MyCommandItemIndex

            ' The tree keeps a selection per branch. For example, with levels 1–5 giving 2, 0, 1,
            ' 3 and 4, the collection at Item(2).Sub.Item(0).Sub.Item(1).Sub.Item(3).Sub gets
            ' CurrentlySelectedItemIndex = 4.
            myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(ilv1_CommandItemIndex).SubCommandsCollection.Item(ilv2_CommandItemIndex).SubCommandsCollection.Item(ilv3_CommandItemIndex).SubCommandsCollection.Item(ilv4_CommandItemIndex).SubCommandsCollection.CurrentlySelectedItemIndex = ilv5_CommandItemIndex
            ' This collection, the contents shown at level 5, becomes the current branch. The last
            ' list view handlers index it through their rows' Tag values.
            globalCurrentMyCommandItemsBrancH_ = myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(ilv1_CommandItemIndex).SubCommandsCollection.Item(ilv2_CommandItemIndex).SubCommandsCollection.Item(ilv3_CommandItemIndex).SubCommandsCollection.Item(ilv4_CommandItemIndex).SubCommandsCollection

            ' Runs only after the branch and level-5 index are set, so it sees the new selection.
            Call ProcessCommandsListviews(5)

            ' Previous is updated last, so the equality test at the top compares against the row
            ' that was just fully processed.
            globalIndexOfPreviouslySelectedItemInListvieW_(5) = globalIndexOfCurrentlySelectedItemInListvieW_(5)
        End If

        If globalExecutionTracingEnableD_ Then Call ProcessExecutionTracing("CommandsListView5_SelectedIndexChanged", False)
    End Sub

    ''' <summary>
    ''' Mirrors the level-5 handler with one more level of descent into the tree.
    ''' </summary>
    Public Sub CommandsListView6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommandsListView6.SelectedIndexChanged

        If globalExecutionTracingEnableD_ Then Call ProcessExecutionTracing("CommandsListView6_SelectedIndexChanged", True)

        If CommandsListView6.SelectedItems.Count > 0 Then

            If globalIndexOfPreviouslySelectedItemInListvieW_(6) = CommandsListView6.SelectedItems(0).Index Then
                Exit Sub
            End If

            Call ProcessCommandsListviewsNavHistoryCapture(6)

            globalIndexOfCurrentlySelectedItemInListvieW_(6) = CommandsListView6.SelectedItems(0).Index

            ' Levels 1 to 5 must each have a valid selected row here, because these lookups are
            ' unguarded.
            Dim ilv1_CommandItemIndex As Integer = CommandsListView1.Items(globalIndexOfCurrentlySelectedItemInListvieW_(1)).Tag.MyCommandItemIndex
            Dim ilv2_CommandItemIndex As Integer = CommandsListView2.Items(globalIndexOfCurrentlySelectedItemInListvieW_(2)).Tag.MyCommandItemIndex
            Dim ilv3_CommandItemIndex As Integer = CommandsListView3.Items(globalIndexOfCurrentlySelectedItemInListvieW_(3)).Tag.MyCommandItemIndex
            Dim ilv4_CommandItemIndex As Integer = CommandsListView4.Items(globalIndexOfCurrentlySelectedItemInListvieW_(4)).Tag.MyCommandItemIndex
            Dim ilv5_CommandItemIndex As Integer = CommandsListView5.Items(globalIndexOfCurrentlySelectedItemInListvieW_(5)).Tag.MyCommandItemIndex
            Dim ilv6_CommandItemIndex As Integer = CommandsListView6.Items(globalIndexOfCurrentlySelectedItemInListvieW_(6)).Tag.MyCommandItemIndex

            ' Same walk as for level 5, one step deeper. The level-6 command item index is stored
            ' in the collection reached through levels 1–5.
            myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(ilv1_CommandItemIndex).SubCommandsCollection.Item(ilv2_CommandItemIndex).SubCommandsCollection.Item(ilv3_CommandItemIndex).SubCommandsCollection.Item(ilv4_CommandItemIndex).SubCommandsCollection.Item(ilv5_CommandItemIndex).SubCommandsCollection.CurrentlySelectedItemIndex = ilv6_CommandItemIndex
            globalCurrentMyCommandItemsBrancH_ = myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(ilv1_CommandItemIndex).SubCommandsCollection.Item(ilv2_CommandItemIndex).SubCommandsCollection.Item(ilv3_CommandItemIndex).SubCommandsCollection.Item(ilv4_CommandItemIndex).SubCommandsCollection.Item(ilv5_CommandItemIndex).SubCommandsCollection

            ' Called once level 6's branch and index are set.
            Call ProcessCommandsListviews(6)

            globalIndexOfPreviouslySelectedItemInListvieW_(6) = globalIndexOfCurrentlySelectedItemInListvieW_(6)
        End If

        If globalExecutionTracingEnableD_ Then Call ProcessExecutionTracing("CommandsListView6_SelectedIndexChanged", False)

    End Sub



    ''' <summary>
    ''' Empty handler; focus changes have no effect of their own here.
    ''' </summary>
    Private Sub LastCommandsListView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LastCommandsListView.GotFocus
    End Sub

    ''' <summary>
    ''' Only traces; selection work is done in SelectedIndexChanged and ItemChecked.
    ''' </summary>
    Private Sub LastCommandsListView_ItemSelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs) Handles LastCommandsListView.ItemSelectionChanged
        'Called when unfocused or focused
        'changes

        If globalExecutionTracingEnableD_ Then Call ProcessExecutionTracing("LastCommandsListView_ItemSelectionChanged", True)
        If globalExecutionTracingEnableD_ Then Call ProcessExecutionTracing("LastCommandsListView_ItemSelectionChanged", False)
    End Sub

    Private Sub LastCommandsListView_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LastCommandsListView.KeyUp

        If globalExecutionTracingEnableD_ Then Call ProcessExecutionTracing("LastCommandsListView_KeyUp", True)

        ' KeyUp fires on release, so one Enter press runs the command once, even while the key
        ' auto-repeats.
        If e.KeyCode = Keys.Enter Then

            ' This flag is reset before every Enter-driven execution.
            globalFalseReturnPresS_ = False

            ' The final command string is trimmed of leading and trailing spaces before it is
            ' passed to ExecuteCMD.
            Call ExecuteCMD(Trim(globalInternalFinalCommandStrinG_), False, True, False, OverwriteModeEnum.Default, "", True, False, True)

        ElseIf e.KeyCode = Keys.Tab Then

            ' Tab moves on through SelectFirstListviewItemOnTab, called with 7.
            Call SelectFirstListviewItemOnTab(7)

        End If

        If globalExecutionTracingEnableD_ Then Call ProcessExecutionTracing("LastCommandsListView_KeyUp", False)

    End Sub

    Private Sub LastCommandsListView_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LastCommandsListView.MouseDown
    End Sub

    Private Sub LastCommandsListView_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LastCommandsListView.MouseClick
    End Sub

    Private Sub LastCommandsListView_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LastCommandsListView.MouseUp

        If globalExecutionTracingEnableD_ Then Call ProcessExecutionTracing("LastCommandsListView_MouseUp", True)

        If globalExecutionTracingEnableD_ Then Call ProcessExecutionTracing("LastCommandsListView_MouseUp", False)
    End Sub

    Private Sub LastCommandsListView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LastCommandsListView.Click

        If globalExecutionTracingEnableD_ Then Call ProcessExecutionTracing("LastCommandsListView_Click", True)

        ' Each click on the option list calls ProcessHelp, whatever row was hit.
        Call ProcessHelp()

        If globalExecutionTracingEnableD_ Then Call ProcessExecutionTracing("LastCommandsListView_Click", False)
    End Sub

    Private Sub LastCommandsListView_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LastCommandsListView.DoubleClick

        ' Double-click passes focus on only when the branch has a current item (not -1) that is
        ' not a help item.
        With globalCurrentMyCommandItemsBrancH_
            If .CurrentlySelectedItemIndex <> -1 Then
                If .Item(.CurrentlySelectedItemIndex).IsHelpItem = True Then Exit Sub

                PassFocus()
            End If
        End With
    End Sub

    Private Sub LastCommandsListView_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles LastCommandsListView.ItemChecked

        If globalExecutionTracingEnableD_ Then Call ProcessExecutionTracing("LastCommandsListView_ItemChecked", True)

        ' Check changes are ignored while the lists are being exposed or populated, or while the
        ' override flag is set. This filters out ticks the code applies itself during population.
        If globalExposingAndPopulatinG_ = False And globalPopulatingListvieW_ = False And globalLastCommandsListViewItemCheckedOverridE_ = False Then
            ' This handler sets e.Item.Checked itself, which raises ItemChecked again. The flag
            ' makes that nested call fall through to the trace and return.
            If globalCallFromLastCommandsListViewItemChecked_ = False Then

                ' Help items cannot stay ticked: the tick is undone under the guard flag, then the
                ' handler exits.
                If globalCurrentMyCommandItemsBrancH_.Item(e.Item.Tag.MyCommandItemIndex).IsHelpItem = True Then
                    globalCallFromLastCommandsListViewItemChecked_ = True
                    e.Item.Checked = False
                    globalCallFromLastCommandsListViewItemChecked_ = False
                    Exit Sub
                End If

                ' When ExposeAndPopulateNextListview or ResetListView set these flags, the check
                ' change is left to them.
                If globalCallFromExposeAndPopulateNextListvieW_ = False And globalCallFromResetListVieW_ = False Then

                    ' Ticking a box does not select its row. The row is selected here when it is
                    ' not the current one, or when nothing is current (-1), so that
                    ' SelectedIndexChanged runs and updates the current item before the tick is
                    ' applied.
                    If e.Item.Index <> globalIndexOfCurrentlySelectedItemInListvieW_(MyListviewIndexes.LastCommandsListview) Or globalIndexOfCurrentlySelectedItemInListvieW_(MyListviewIndexes.LastCommandsListview) = -1 Then
                        globalCallFromLastCommandsListViewItemChecked_ = True
                        globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.Items(e.Item.Index).Selected = True
                        globalCallFromLastCommandsListViewItemChecked_ = False
                    End If

                    ' Tick path. For the three check-box input types, the tree item's IsChecked
                    ' follows the tick. If the row is also the selected one and InputCheckBox is
                    ' visible, that control is ticked too, under the guard flag.
                    If e.Item.Checked = True Then

                        If globalCurrentMyCommandItemsBrancH_.Item(e.Item.Tag.MyCommandItemIndex).InputControlType = InputControlTypeEnum.CheckBox Or _
                            globalCurrentMyCommandItemsBrancH_.Item(e.Item.Tag.MyCommandItemIndex).InputControlType = InputControlTypeEnum.TextAndCheckBox Or _
                            globalCurrentMyCommandItemsBrancH_.Item(e.Item.Tag.MyCommandItemIndex).InputControlType = InputControlTypeEnum.CheckBoxAndCombobox Then
                            globalCurrentMyCommandItemsBrancH_.Item(e.Item.Tag.MyCommandItemIndex).IsChecked = True
                            If LastCommandsListView.SelectedItems.Count > 0 Then
                                If e.Item.Index = LastCommandsListView.SelectedItems(0).Index And InputCheckBox.Visible = True Then
                                    globalCallFromLastCommandsListViewItemChecked_ = True
                                    InputCheckBox.Checked = True
                                    globalCallFromLastCommandsListViewItemChecked_ = False
                                End If
                            End If
                        End If

                        ' IsCheckedInListview and exclusivity are set only when ListviewItemIsSet
                        ' accepts the item. The command string is rebuilt unless the change came
                        ' from a multi-input text change.
                        If ListviewItemIsSet(globalCurrentMyCommandItemsBrancH_.Item(e.Item.Tag.MyCommandItemIndex)) = True Then
                            globalCurrentMyCommandItemsBrancH_.Item(e.Item.Tag.MyCommandItemIndex).IsCheckedInListview = True
                            globalProcessSelectedItemExclusivitY_ = True
                            If globalCallFromMultiInputTextChangeD_ = False Then globalBuildCommandStrinG_ = True
                        End If

                        ' Colours are recomputed on every tick, even when the item does not count
                        ' as set.
                        globalProcessItemsColorS_ = True

                    Else

                        ' Untick path. Read-only items are re-ticked at the Else branch below, and
                        ' nothing else changes for them.
                        If globalCurrentMyCommandItemsBrancH_.Item(e.Item.Tag.MyCommandItemIndex).IsReadOnly = False Then

                            ' Checked before IsChecked is cleared below: once a check-box item is
                            ' cleared it may no longer count as set, and then the rebuild would
                            ' not be requested.
                            If ListviewItemIsSet(globalCurrentMyCommandItemsBrancH_.Item(e.Item.Tag.MyCommandItemIndex)) = True Then
                                If globalCallFromMultiInputTextChangeD_ = False Then globalBuildCommandStrinG_ = True
                            End If

                            If globalCurrentMyCommandItemsBrancH_.Item(e.Item.Tag.MyCommandItemIndex).InputControlType = InputControlTypeEnum.CheckBox Or _
                               globalCurrentMyCommandItemsBrancH_.Item(e.Item.Tag.MyCommandItemIndex).InputControlType = InputControlTypeEnum.TextAndCheckBox Or _
                               globalCurrentMyCommandItemsBrancH_.Item(e.Item.Tag.MyCommandItemIndex).InputControlType = InputControlTypeEnum.CheckBoxAndCombobox Then
                                globalCurrentMyCommandItemsBrancH_.Item(e.Item.Tag.MyCommandItemIndex).IsChecked = False
                                If LastCommandsListView.SelectedItems.Count > 0 Then
                                    If e.Item.Index = LastCommandsListView.SelectedItems(0).Index And InputCheckBox.Visible = True Then
                                        globalCallFromLastCommandsListViewItemChecked_ = True
                                        InputCheckBox.Checked = False
                                        globalCallFromLastCommandsListViewItemChecked_ = False
                                    End If
                                End If
                            End If

                            globalProcessItemsColorS_ = True

                            ' Cleared for every writable item, whether or not it had counted as
                            ' set.
                            globalCurrentMyCommandItemsBrancH_.Item(e.Item.Tag.MyCommandItemIndex).IsCheckedInListview = False
                        Else

                            ' Restores the tick under the guard flag, so the ItemChecked raised by
                            ' this assignment returns at the reentry test.
                            globalCallFromLastCommandsListViewItemChecked_ = True
                            e.Item.Checked = True
                            globalCallFromLastCommandsListViewItemChecked_ = False
                        End If

                    End If

                    ' Dependencies are processed for items that count as set, and on an uncheck (an
                    ' unticked check box no longer counts as set) unless Clear All is unchecking, which
                    ' runs one full pass at its end. A SharedValuesGroupIndex of zero or less means the
                    ' item shares values with no group.
                    If ListviewItemIsSet(globalCurrentMyCommandItemsBrancH_.Item(e.Item.Tag.MyCommandItemIndex)) = True Or (e.Item.Checked = False And globalDoingBatchUncheckinG_ = False) Then
                        globalProcessSingleItemDependencieS_ = True
                        If globalCurrentMyCommandItemsBrancH_.Item(e.Item.Tag.MyCommandItemIndex).SharedValuesGroupIndex > 0 Then
                            Call ProcessSharedItems(globalCurrentMyCommandItemsBrancH_.Item(e.Item.Tag.MyCommandItemIndex), True)
                        End If
                    End If

                    ' Runs after every request flag above has been set.
                    ' ProcessLastCommandsListView is called last, with all four arguments False.
                    Call ProcessListviewItemFlags()

                    Call ProcessLastCommandsListView(False, False, False, False)

                End If
            End If
        End If

        If globalExecutionTracingEnableD_ Then Call ProcessExecutionTracing("LastCommandsListView_ItemChecked", False)

    End Sub

    Private Sub LastCommandsListView_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles LastCommandsListView.ItemDrag
    End Sub


    Private Sub LastCommandsListView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LastCommandsListView.SelectedIndexChanged
        'This event triggeres when the control gets focused and
        'unfocused.

        If globalExecutionTracingEnableD_ Then Call ProcessExecutionTracing("LastCommandsListView_SelectedIndexChanged", True)

        ' As with the command lists, the empty-selection call from deselection is ignored.
        If LastCommandsListView.SelectedItems.Count > 0 Then

            ' capture any current autocoplete values
            Call CaptureAutocomplete()

            Dim SelectedItemTag As MyCommandItem
            ' The selected row's Tag gives its index in the current branch. That index is stored
            ' in both the branch lookup and the tree below.
            Dim LastCommandItemsBranchSelectedItemTag As Object = CInt(LastCommandsListView.SelectedItems(0).Tag.MyCommandItemIndex)
            SelectedItemTag = globalCurrentMyCommandItemsBrancH_.Item(LastCommandItemsBranchSelectedItemTag)
            ' Help rows are not taken as the current item unless the list is being populated; the
            ' handler exits before any state changes.
            If SelectedItemTag.IsHelpItem = True And globalPopulatingListvieW_ = False Then Exit Sub

            ' These start at 0. A level with no selection (-1) keeps 0, and the visibility tests
            ' below only use levels up to the deepest visible list.
            Dim ilv1_CommandItemIndex As Integer
            Dim ilv2_CommandItemIndex As Integer
            Dim ilv3_CommandItemIndex As Integer
            Dim ilv4_CommandItemIndex As Integer
            Dim ilv5_CommandItemIndex As Integer
            Dim ilv6_CommandItemIndex As Integer

            ' Unlike the command list handlers, each lookup is skipped when that level has no
            ' selected row.
            If globalIndexOfCurrentlySelectedItemInListvieW_(1) <> -1 Then ilv1_CommandItemIndex = CommandsListView1.Items(globalIndexOfCurrentlySelectedItemInListvieW_(1)).Tag.MyCommandItemIndex
            If globalIndexOfCurrentlySelectedItemInListvieW_(2) <> -1 Then ilv2_CommandItemIndex = CommandsListView2.Items(globalIndexOfCurrentlySelectedItemInListvieW_(2)).Tag.MyCommandItemIndex
            If globalIndexOfCurrentlySelectedItemInListvieW_(3) <> -1 Then ilv3_CommandItemIndex = CommandsListView3.Items(globalIndexOfCurrentlySelectedItemInListvieW_(3)).Tag.MyCommandItemIndex
            If globalIndexOfCurrentlySelectedItemInListvieW_(4) <> -1 Then ilv4_CommandItemIndex = CommandsListView4.Items(globalIndexOfCurrentlySelectedItemInListvieW_(4)).Tag.MyCommandItemIndex
            If globalIndexOfCurrentlySelectedItemInListvieW_(5) <> -1 Then ilv5_CommandItemIndex = CommandsListView5.Items(globalIndexOfCurrentlySelectedItemInListvieW_(5)).Tag.MyCommandItemIndex
            If globalIndexOfCurrentlySelectedItemInListvieW_(6) <> -1 Then ilv6_CommandItemIndex = CommandsListView6.Items(globalIndexOfCurrentlySelectedItemInListvieW_(6)).Tag.MyCommandItemIndex

            ' When the visible command lists run contiguously from list 1, at most one of these
            ' six lines applies: the one for the deepest visible list. For example, with lists 1–3
            ' visible and 4 hidden, only the third line matches, and it writes into the collection
            ' under levels 1, 2 and 3.
            If CommandsListView1.Visible = True And CommandsListView2.Visible = False Then myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(ilv1_CommandItemIndex).SubCommandsCollection.CurrentlySelectedItemIndex = LastCommandItemsBranchSelectedItemTag
            If CommandsListView2.Visible = True And CommandsListView3.Visible = False Then myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(ilv1_CommandItemIndex).SubCommandsCollection.Item(ilv2_CommandItemIndex).SubCommandsCollection.CurrentlySelectedItemIndex = LastCommandItemsBranchSelectedItemTag
            If CommandsListView3.Visible = True And CommandsListView4.Visible = False Then myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(ilv1_CommandItemIndex).SubCommandsCollection.Item(ilv2_CommandItemIndex).SubCommandsCollection.Item(ilv3_CommandItemIndex).SubCommandsCollection.CurrentlySelectedItemIndex = LastCommandItemsBranchSelectedItemTag
            If CommandsListView4.Visible = True And CommandsListView5.Visible = False Then myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(ilv1_CommandItemIndex).SubCommandsCollection.Item(ilv2_CommandItemIndex).SubCommandsCollection.Item(ilv3_CommandItemIndex).SubCommandsCollection.Item(ilv4_CommandItemIndex).SubCommandsCollection.CurrentlySelectedItemIndex = LastCommandItemsBranchSelectedItemTag
            If CommandsListView5.Visible = True And CommandsListView6.Visible = False Then myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(ilv1_CommandItemIndex).SubCommandsCollection.Item(ilv2_CommandItemIndex).SubCommandsCollection.Item(ilv3_CommandItemIndex).SubCommandsCollection.Item(ilv4_CommandItemIndex).SubCommandsCollection.Item(ilv5_CommandItemIndex).SubCommandsCollection.CurrentlySelectedItemIndex = LastCommandItemsBranchSelectedItemTag
            If CommandsListView6.Visible = True Then myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(ilv1_CommandItemIndex).SubCommandsCollection.Item(ilv2_CommandItemIndex).SubCommandsCollection.Item(ilv3_CommandItemIndex).SubCommandsCollection.Item(ilv4_CommandItemIndex).SubCommandsCollection.Item(ilv5_CommandItemIndex).SubCommandsCollection.Item(ilv6_CommandItemIndex).SubCommandsCollection.CurrentlySelectedItemIndex = LastCommandItemsBranchSelectedItemTag

            ' The previous branch index and row are saved before the current ones are overwritten
            ' just below.
            globalMyCIIndexOfPreviouslySelectedItemInLL_ = globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex
            globalIndexOfPreviouslySelectedItemInLastListvieW_ = globalIndexOfCurrentlySelectedItemInListvieW_(MyListviewIndexes.LastCommandsListview)

            globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex = LastCommandItemsBranchSelectedItemTag
            globalIndexOfCurrentlySelectedItemInListvieW_(MyListviewIndexes.LastCommandsListview) = LastCommandsListView.SelectedItems(0).Index

            ' The command string is rebuilt when population drives the selection, which also asks
            ' for the last list to be repopulated. It is also rebuilt when syntax highlighting is
            ' on and either something is highlighted or the newly selected item counts as set.
            If globalCallFromExposeAndPopulateNextListvieW_ = True Or (My.Settings.SelectedSwitchSyntaxHighlightingEnabled = True And (globalCommandBoxItemIsHighlighteD_ = True Or ListviewItemIsSet(SelectedItemTag) = True)) Then
                If globalCallFromExposeAndPopulateNextListvieW_ = True Then globalRepopulateLastListvieW_ = True
                globalBuildCommandStrinG_ = True
            End If


            ' Colours are recomputed only for selections that ExposeAndPopulateNextListview did
            ' not drive.
            If globalCallFromExposeAndPopulateNextListvieW_ = False Then
                globalProcessItemsColorS_ = True
            End If

            ' Every accepted selection asks for the item's data to be loaded from the tree into
            ' the input controls.
            globalLoadItemDataFromTreeIntoControlS_ = True

            Call ProcessLastCommandsListView(False, False, False, False)


        End If

        If globalExecutionTracingEnableD_ Then Call ProcessExecutionTracing("LastCommandsListView_SelectedIndexChanged", False)
    End Sub


    Private Sub LastCommandsListView_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LastCommandsListView.VisibleChanged
    End Sub


    Private Sub HistoryListView_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExecutionHistoryListView.DoubleClick
        ' A double-click on a history entry runs it again through ExecuteCMDForHistoryListView.
        Call ExecuteCMDForHistoryListView()
    End Sub

    Private Sub HistoryListView_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ExecutionHistoryListView.KeyUp

        ' Enter runs the selected entry, like a double-click.
        If e.KeyCode = Keys.Enter Then
            Call ExecuteCMDForHistoryListView()
        End If

    End Sub

    Private Sub HistoryListView_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ExecutionHistoryListView.MouseClick

        ' Only a left click passes focus on; right clicks leave focus where it is.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            PassFocus()
        End If
    End Sub

    Private Sub HistoryListView_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExecutionHistoryListView.SelectedIndexChanged

        ' Clear depends only on whether the history has entries, not on the selection, and is
        ' recomputed on each selection change.
        If ExecutionHistoryListView.Items.Count > 0 Then
            ExecHistoryClearToolStripButton.Enabled = True
        Else
            ExecHistoryClearToolStripButton.Enabled = False
        End If


        ' With several entries selected, only copying stays available. Execute and Show Cmd need
        ' exactly one entry, and the command text box is emptied.
        If ExecutionHistoryListView.SelectedIndices.Count > 1 Then

            CopySelectedToolStripMenuItem.Enabled = True
            ExecHistoryExecuteToolStripButton.Enabled = False
            ExecHistoryCopyToolStripButton1.Enabled = True
            ExecHistoryShowCmdToolStripButton.Enabled = False
            ExecutionHistoryCommandTextBox.Text = ""

        ElseIf ExecutionHistoryListView.SelectedIndices.Count = 1 Then

            CopySelectedToolStripMenuItem.Enabled = True
            ExecHistoryExecuteToolStripButton.Enabled = True
            ExecHistoryCopyToolStripButton1.Enabled = True
            ExecHistoryShowCmdToolStripButton.Enabled = True
            ' With one entry selected, its command text is shown and every action is enabled.
            ExecutionHistoryCommandTextBox.Text = ExecutionHistoryListView.SelectedItems(0).Text

        Else

            ' With nothing selected, the text box is emptied and every selection-based action is
            ' disabled.
            ExecutionHistoryCommandTextBox.Text = ""
            CopySelectedToolStripMenuItem.Enabled = False
            ExecHistoryCopyToolStripButton1.Enabled = False
            ExecHistoryExecuteToolStripButton.Enabled = False
            ExecHistoryShowCmdToolStripButton.Enabled = False

        End If

    End Sub


    ''' <summary>
    ''' Has no Handles clause, so this declaration does not attach it to any event.
    ''' </summary>
    Private Sub PasteCommandButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

End Class
