Option Compare Text

Imports System.IO
Imports System.Windows.Forms
Imports System.Reflection.Assembly
Imports Microsoft.Win32
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Variables"

#End Region

#Region "Primary File Browse and Custom Multiselect Listview Management"

    Private Sub BrowseButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BrowseButton.Click
        ' -1 means no item is selected, and then nothing is browsed.
        If globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex <> -1 Then
            Dim MyAlwaysQuote, MyAutoQuote As Boolean
            Dim MyFileFilterString As String = globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).FileFilterString
            MyAutoQuote = globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).AutoQuote
            MyAlwaysQuote = globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).AlwaysQuote
            If globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).BrowseDialogType = globalBrowseDialogTypE_.FileOpen_Folder Then
                My.Forms.BrowseSelectForm.ShowDialog()
                ' The selector form is modal, so this value is what it left on closing. 1 browses
                ' files, 2 browses a folder, and anything else browses nothing.
                If globalBrowseFilesOrFolderS_ = 1 Then
                    ' The first argument picks the dialog: 1 goes with FileOpen, 2 with FileSave
                    ' and 3 with Folder. Only file-open browsing passes the item's quoting
                    ' options; save and folder browsing pass False for both.
                    Browse(1, MyFileFilterString, True, MyAutoQuote, MyAlwaysQuote)
                ElseIf globalBrowseFilesOrFolderS_ = 2 Then
                    Browse(3, "", True, False, False)
                End If
                ' The choice is reset after each use so it cannot carry into the next click,
                ' including the Or test on the Folder branch below.
                globalBrowseFilesOrFolderS_ = -1
            ElseIf globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).BrowseDialogType = globalBrowseDialogTypE_.FileSave_Folder Then
                My.Forms.BrowseSelectForm.ShowDialog()
                If globalBrowseFilesOrFolderS_ = 1 Then
                    Browse(2, MyFileFilterString, True, False, False)
                ElseIf globalBrowseFilesOrFolderS_ = 2 Then
                    Browse(3, "", True, False, False)
                End If
                globalBrowseFilesOrFolderS_ = -1
            ElseIf globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).BrowseDialogType = globalBrowseDialogTypE_.FileOpen Then
                Browse(1, MyFileFilterString, True, MyAutoQuote, MyAlwaysQuote)
            ElseIf globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).BrowseDialogType = globalBrowseDialogTypE_.FileSave Then
                Browse(2, MyFileFilterString, True, False, False)
            ElseIf globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).BrowseDialogType = globalBrowseDialogTypE_.Folder Or globalBrowseFilesOrFolderS_ = 2 Then
                Browse(3, "", True, False, False)
            ElseIf globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).BrowseDialogType = globalBrowseDialogTypE_.NicName Then
                Browse(5, "", True, False, False)
            ElseIf globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).BrowseDialogType = globalBrowseDialogTypE_.Users Then
                Browse(20, "", True, False, False)
            End If
        End If
    End Sub

    Private Sub MultiInputText_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MultiInputText.GotFocus
        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("MultiInputText_GotFocus", True)

        ProcessCutCopyPasteStates()
        ' Selecting all on focus makes the first typed key replace the whole value.
        MultiInputText.SelectAll()

        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("MultiInputText_GotFocus", False)
    End Sub
    Private Sub MultiInputText_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MultiInputText.LostFocus
        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("MultiInputText_LostFocus", True)

        ' This is skipped when focus moved into the autocomplete list, so the list is not
        ' reprocessed while the user is picking from it.
        If AutocompleteListBox.Focused = False Then ProcessAutocompleteDisplay()
        ' This is likewise skipped when focus went to the history list.
        If LastCommandsListView.Focused = False Then ProcessCutCopyPasteStates()

        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("MultiInputText_LostFocus", False)
    End Sub

    Private Sub MultiInputText_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MultiInputText.VisibleChanged
    End Sub

#Region "MultiInputText: TextBox KeyUp, KeyDown, KeyPreview, and TextChanged event handlers"

#Region "Multi- Input Text Box: TextChanged Event Handler"
    Private Sub MultiInputText_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MultiInputText.TextChanged
        'This subroutine is called on change in text of the multi-input textbox
        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("MultiInputText_TextChanged", True)

        ' Autocomplete is refreshed whenever the user flag is set, even if the text did not
        ' actually change. The block below additionally requires a real change.
        If globalMultiInputTextModifiedByUseR_ Then ProcessAutocompleteDisplay()

        If globalMultiInputTextModifiedByUseR_ And MultiInputText.Text <> globalMultiInputTextPreviousValuE_ Then
            'globalMultiInputTextModifiedByUseR_ is set to true when the any key in the range a-z is pressed while the multiinputtext control has focus.
            'globalMultiInputTextModifiedByUseR_ is also set to true when Autofill uses SendKeys that type in a-z to kick off instring searching for the autofill commands.
            'Do not/Not capture autocomplete while this sub is being executed (Because it, for example, calls itself (again with globalMultiInputTextModifiedByUseR_ = false), or failure to do this would cause an infinite loop, etc)
            'Do not process as text modified by a user if the the value for the multiinputtext control has not actually changed. 
            Dim CurrentlySelectedItemInListviewIndeX As Integer
            Dim MyItemsProcessed As Boolean = False
            If globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex >= 0 Then CurrentlySelectedItemInListviewIndeX = globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).ListviewIndex

            ' Item state is updated only while an item is selected and the input box is shown.
            If globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex >= 0 And MultiInputText.Visible Then
                'If the textchanged happend as a result of keydown code modifying the multiinputtext text (For example. Autofill updating the text based on the users keypresses)
                If globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).InputControlType = InputControlTypeEnum.TextAndCheckBox Then
                    'Currently, only checkbox-textbox controls have checkbox-checked settings that depend on the state of the textbox value.
                    globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).CheckboxAndTextboxValue = Trim(MultiInputText.Text)
                    ' The override flag brackets just the code-driven Checked assignment. Keep the
                    ' set and the reset adjacent so the flag is never left True after this block.
                    globalInputCheckBoxCheckedChangedOverridE_ = True
                    ' The checkbox is only ever set to checked here. Emptying the text never
                    ' unchecks it.
                    If Len(MultiInputText.Text) > 0 Then
                        globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).IsChecked = True
                        InputCheckBox.Checked = True
                    End If
                    globalInputCheckBoxCheckedChangedOverridE_ = False
                    'Note: Changing the textvalue later in this function via 'setting textvalue' in conjunction with the call that sets the multifuncitontext control value
                    'from Build CommandstringText (Called near the end of this function), will reset the multiinputvalue control value to the text which it
                    'contained prior to the upcoming setting of the checkbox control value. Therefore, setting this value has been moved to near the end 
                    'of this function (after the call to build the command text).
                ElseIf globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).InputControlType = InputControlTypeEnum.TextAndComboBox Then
                    'Currently, only comboboxes have a text value property that depends on the comboboxtext value.
                    globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).TextAndComboTextValue = Trim(MultiInputText.Text)
                End If
                'Set the textvalue to the value of the textbox. 'Setting this value has been moved to near the end of this function (after the call to build the command text). See note earlier in this function about setting this before executing buildcommand string. 
                globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).TextValue = Trim(MultiInputText.Text)
                'If a command has multiple inputs that are dependent upon each other (for example, another textbox may have a default text value activated by the state of this textbox) Then set a flag so that the process function executed at a later time will pick up the change in this command (will make those changes dependent on this command.
                'Note: It is important that InputCheckBoxCheckedChangedOverrid be false (set in the mymenuhandler when it sets the checkbox state to false) when the process single input dependencies is called from outside of this function, because otherwise the single input dependency cascade will not
                'be able to effectively alter the input changes of any dependent commands with their own dependencies.
                globalCallFromMultiInputTextChangeD_ = True
                ' Non-empty text always checks the history row. Empty text unchecks it only for
                ' controls other than type 6, so clearing a checkbox-textbox leaves the row as it
                ' was.
                If Len(MultiInputText.Text) > 0 Then
                    ' This uses the same bracketing as the checkbox override. The flag is True
                    ' only for the programmatic Checked change on the history row at the item's
                    ' ListviewIndex.
                    globalLastCommandsListViewItemCheckedOverridE_ = True
                    LastCommandsListView.Items(CurrentlySelectedItemInListviewIndeX).Checked = True
                    globalLastCommandsListViewItemCheckedOverridE_ = False
                    globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).IsCheckedInListview = True
                    globalProcessSelectedItemExclusivitY_ = True
                ElseIf Len(MultiInputText.Text) = 0 And globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).InputControlType <> InputControlTypeEnum.TextAndCheckBox Then
                    globalLastCommandsListViewItemCheckedOverridE_ = True
                    LastCommandsListView.Items(CurrentlySelectedItemInListviewIndeX).Checked = False
                    globalLastCommandsListViewItemCheckedOverridE_ = False
                    globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).IsCheckedInListview = False
                    globalProcessSelectedItemExclusivitY_ = True
                End If
                ' This is reset before ProcessListviewItemFlags, so only the history-row check
                ' changes above run with this flag True. The flag processing and shared-item
                ' processing below see it False.
                globalCallFromMultiInputTextChangeD_ = False
                ' TextValue was already updated above, so flag processing and ProcessSharedItems
                ' see the new text.
                ProcessListviewItemFlags()
                ' Shared values are pushed only when the item belongs to a group, that is, when
                ' its group index is above zero.
                If globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).SharedValuesGroupIndex > 0 Then ProcessSharedItems(globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex), True)
                ' This is re-evaluated on every user edit, so the item's multiple-selection mark
                ' follows the current browse mode rather than staying set from an earlier
                ' multi-select browse.
                If globalFileBrowsingMultiSelecT_ = True Then
                    globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).TextValueContainsMultipleSelectioN_ = True
                Else
                    globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).TextValueContainsMultipleSelectioN_ = False
                End If
                ' Only requests are set here. The dependency pass and the command-string rebuild
                ' are done elsewhere when these flags are read.
                globalProcessSingleItemDependencieS_ = True
                globalBuildCommandStrinG_ = True
                ProcessCutCopyPasteStates()
            End If
        End If
        globalCaptureAutocompletE_ = True 'So that when it is the users turn to modify the multiinputtext control (via keyup/keydown below) changes will be captured and autocomplete shown.
        ' This is stored on every call, including changes made by code. The test at the top
        ' therefore treats the text as user-edited only when it differs from the last value seen,
        ' whoever set it.
        globalMultiInputTextPreviousValuE_ = MultiInputText.Text
        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("MultiInputText_TextChanged", False)
    End Sub
#End Region

#Region "Multi- Input Text Box: KeyUp"

    Private Sub MultiInputText_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MultiInputText.KeyUp
        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("MultiInputText_KeyUp", True)

        ' Enter runs the built command only while no suggestions are shown. With the list visible,
        ' Enter accepts the highlighted suggestion instead.
        If AutocompleteListBox.Visible = False Then
            If e.KeyCode = Keys.Enter Then
                ExecuteCMD(Trim(globalInternalFinalCommandStrinG_), False, True, False, OverwriteModeEnum.Default, "", True, False, True)
            ElseIf e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
                'Select above/below lastcommand item
                'If arrowkey up pressed, set status to 1, if arrowkey down pressed set status to 0
                SelectAboveOrBelowCurrentlySelectedListview7Item(LastCommandsListView, e)
                'Selecting an aboveorbelow item will execute the listview selection it as it is a selection changed event.
                If globalIndexOfCurrentlySelectedItemInListvieW_(MyListviewIndexes.LastCommandsListview) <> -1 Then
                End If
            End If
        Else
            If e.KeyCode = Keys.Enter Then
                'Select highlighted autocompleteListbox item
                ProcessAutoCompleteSelect()
                If AutocompleteListBox.Visible Then AutocompleteListBox.Visible = False
            ElseIf e.KeyCode = Keys.Escape Then
                'Set visibility of autocompletelistbox to false
                AutocompleteListBox.Visible = False
            ElseIf e.KeyCode = Keys.Up Then
                ' Up wraps. With no selection, or with the first item selected, it moves to the
                ' last item; for example, index 0 of 5 items becomes 4.
                If AutocompleteListBox.SelectedItems.Count > 0 And AutocompleteListBox.SelectedIndex > 0 Then
                    AutocompleteListBox.SelectedIndex = AutocompleteListBox.SelectedIndex - 1
                Else
                    AutocompleteListBox.SelectedIndex = AutocompleteListBox.Items.Count - 1
                End If
            ElseIf e.KeyCode = Keys.Down Then
                ' Down wraps the other way. Past the last item, or with no selection, it goes back
                ' to index 0.
                If AutocompleteListBox.SelectedItems.Count > 0 And AutocompleteListBox.SelectedIndex < AutocompleteListBox.Items.Count - 1 Then
                    AutocompleteListBox.SelectedIndex = AutocompleteListBox.SelectedIndex + 1
                Else
                    AutocompleteListBox.SelectedIndex = 0
                End If
            End If
        End If

        ' This runs after every key release, whichever branch above handled it.
        ProcessLastCommandsListView(False, False, False, False)
        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("MultiInputText_KeyUp", False)
    End Sub

#End Region

#Region "Multi- Input Text Box: KeyDown"

    Private Sub MultiInputText_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MultiInputText.KeyDown
        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("MultiInputText_KeyDown", True)

        ' Select Case takes the first matching case. Keys.Up has key value 38, which also lies in
        ' 33 To 127, so the Up case must stay above that range or Up would set the key-down flag
        ' instead of moving the caret. Keys.Down (40) has no case of its own and does set the
        ' flag.
        Select Case e.KeyValue
            Case Keys.Up 'UpArrow
                ' This puts the caret at the end of the text; TextBox places it at the end for any
                ' start position past the length.
                MultiInputText.SelectionStart = MultiInputText.TextLength + 1
                'Selection Start instring number
            Case 33 To 127 'All other text keys.
                globalMultiInputTextKeyDowN_ = True 'Delayed processing of input control values to occur in textchanged event handler (lower priority) after the input control text is changed to what it is going to be.
            ' Codes above 127, such as the OEM punctuation keys, also count as text input.
            Case 128 To 254
                globalMultiInputTextKeyDowN_ = True
            Case 8 'Backspace
                globalMultiInputTextKeyDowN_ = True
            Case Keys.CapsLock
                AutocompleteListBox.Visible = False
            Case Keys.Tab 'Tab
        End Select

        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("MultiInputText_KeyDown", False)
    End Sub

#End Region

    Private Sub MultiInputText_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles MultiInputText.PreviewKeyDown
        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("MultiInputText_PreviewKeyDown", True)
        If e.KeyCode = Keys.Enter Then
            ' The flag is cleared on Enter, as the listview KeyUp handlers do before running the
            ' command.
            globalFalseReturnPresS_ = False
        ElseIf e.KeyCode = Keys.Up AndAlso MultiInputText.SelectionStart > 0 Then
        End If
        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("MultiInputText_PreviewKeyDown", False)
    End Sub

#End Region

#End Region

#Region "Main Menu Handlers"

#Region "Data Menu"

    Private Sub DiskDataMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DiskDataMenuItem.Click
    End Sub

#End Region

#Region "DataServices Menu"

    Private Sub DSMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DSMenu.Click
    End Sub

#End Region

#Region "Network Menu"

    Private Sub NetworkMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NetworkMenuItem.Click
    End Sub

#End Region

#End Region

#Region "Commands Listviews Event Handling"

#Region "Event Handling: GotFocus & LostFocus"
    Private Sub CommandsListView1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandsListView1.GotFocus
    End Sub
    Private Sub CommandsListView2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandsListView2.GotFocus
    End Sub
    Private Sub CommandsListView3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandsListView3.GotFocus
    End Sub
    Private Sub CommandsListView4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandsListView4.GotFocus
    End Sub
    Private Sub CommandsListView5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandsListView5.GotFocus
    End Sub
    Private Sub CommandsListView6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandsListView6.GotFocus
    End Sub
    Private Sub CommandsListView1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandsListView1.LostFocus
    End Sub
    Private Sub CommandsListView2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandsListView2.LostFocus
    End Sub
    Private Sub CommandsListView3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandsListView3.LostFocus
    End Sub
    Private Sub CommandsListView4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandsListView4.LostFocus
    End Sub
    Private Sub CommandsListView5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandsListView5.LostFocus
    End Sub
    Private Sub CommandsListView6_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandsListView6.LostFocus
    End Sub
#End Region

#Region "Event Handling: DoubleClick"
    ''' <summary>
    ''' The argument is the listview's level, from 1 to 6.
    ''' </summary>
    Private Sub CommandsListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandsListView1.DoubleClick
        ProcessCommandListviewDoubleClick(1)
    End Sub

    Private Sub CommandsListView2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandsListView2.DoubleClick
        ProcessCommandListviewDoubleClick(2)
    End Sub

    Private Sub CommandsListView3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandsListView3.DoubleClick
        ProcessCommandListviewDoubleClick(3)
    End Sub

    Private Sub CommandsListView4_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandsListView4.DoubleClick
        ProcessCommandListviewDoubleClick(4)
    End Sub

    Private Sub CommandsListView5_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandsListView5.DoubleClick
        ProcessCommandListviewDoubleClick(5)
    End Sub

    Private Sub CommandsListView6_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandsListView6.DoubleClick
        ProcessCommandListviewDoubleClick(6)
    End Sub
#End Region

#Region "Event Handlers: KeyUp"
    ''' <summary>
    ''' Enter runs the current command string, trimmed. Tab hands selection to
    ''' SelectFirstListviewItemOnTab with this listview's level number.
    ''' </summary>
    Private Sub CommandsListView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CommandsListView1.KeyUp
        If e.KeyCode = Keys.Enter Then
            globalFalseReturnPresS_ = False
            ExecuteCMD(Trim(globalInternalFinalCommandStrinG_), False, True, False, OverwriteModeEnum.Default, "", True, False, True)
        ElseIf e.KeyCode = Keys.Tab Then
            SelectFirstListviewItemOnTab(1)
        End If
    End Sub
    Private Sub CommandsListView2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CommandsListView2.KeyUp
        If e.KeyCode = Keys.Enter Then
            globalFalseReturnPresS_ = False
            ExecuteCMD(Trim(globalInternalFinalCommandStrinG_), False, True, False, OverwriteModeEnum.Default, "", True, False, True)
        ElseIf e.KeyCode = Keys.Tab Then
            'Select first item then tab
            SelectFirstListviewItemOnTab(2)
        End If
    End Sub
    Private Sub CommandsListView3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CommandsListView3.KeyUp
        If e.KeyCode = Keys.Enter Then
            globalFalseReturnPresS_ = False
            ExecuteCMD(Trim(globalInternalFinalCommandStrinG_), False, True, False, OverwriteModeEnum.Default, "", True, False, True)
        ElseIf e.KeyCode = Keys.Tab Then
            SelectFirstListviewItemOnTab(3)
        End If
    End Sub
    Private Sub CommandsListView4_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CommandsListView4.KeyUp
        If e.KeyCode = Keys.Enter Then
            globalFalseReturnPresS_ = False
            ExecuteCMD(Trim(globalInternalFinalCommandStrinG_), False, True, False, OverwriteModeEnum.Default, "", True, False, True)
        ElseIf e.KeyCode = Keys.Tab Then
            SelectFirstListviewItemOnTab(4)
        End If
    End Sub
    Private Sub CommandsListView5_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CommandsListView5.KeyUp
        If e.KeyCode = Keys.Enter Then
            globalFalseReturnPresS_ = False
            ExecuteCMD(Trim(globalInternalFinalCommandStrinG_), False, True, False, OverwriteModeEnum.Default, "", True, False, True)
        ElseIf e.KeyCode = Keys.Tab Then
            SelectFirstListviewItemOnTab(5)
        End If
    End Sub
    Private Sub CommandsListView6_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CommandsListView6.KeyUp
        If e.KeyCode = Keys.Enter Then
            globalFalseReturnPresS_ = False
            ExecuteCMD(Trim(globalInternalFinalCommandStrinG_), False, True, False, OverwriteModeEnum.Default, "", True, False, True)
        ElseIf e.KeyCode = Keys.Tab Then
            SelectFirstListviewItemOnTab(6)
        End If
    End Sub
#End Region

#Region "Event Handlers: SelectedIndexChanged"
    Public Sub CommandsListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandsListView1.SelectedIndexChanged
        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("CommandsListView1_SelectedIndexChanged", True)

        ' Re-selecting the row already recorded as previous returns at once, so no history entry
        ' is captured and nothing is reprocessed.
        If CommandsListView1.SelectedItems.Count > 0 Then
            'Do not capture if the previously selected item is about to be reselected
            If globalIndexOfPreviouslySelectedItemInListvieW_(1) = CommandsListView1.SelectedItems(0).Index Then Exit Sub
            ' History is captured before the current index changes, so it records the selection
            ' being left.
            ProcessCommandsListviewsNavHistoryCapture(1)
            globalIndexOfCurrentlySelectedItemInListvieW_(1) = CommandsListView1.SelectedItems(0).Index
            ' The row's Tag holds the index into the command collection, since row order and
            ' collection index are not assumed to match.
            myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).CurrentlySelectedItemIndex = CInt(CommandsListView1.SelectedItems(0).Tag.MyCommandItemIndex)
            globalCurrentMyCommandItemsBrancH_ = myCommandsTreE_(globalCurrentMyListviewTreeIndeX_)
            ProcessCommandsListviews(1)
            ' The previous index is updated only after ProcessCommandsListviews, so during that
            ' call it still holds the old row.
            globalIndexOfPreviouslySelectedItemInListvieW_(1) = globalIndexOfCurrentlySelectedItemInListvieW_(1)
        End If

        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("CommandsListView1_SelectedIndexChanged", False)
    End Sub
    Public Sub CommandsListView2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandsListView2.SelectedIndexChanged
        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("CommandsListView2_SelectedIndexChanged", True)
        If CommandsListView2.SelectedItems.Count > 0 Then
            'Do not capture if the previously selected item is about to be reselected
            If globalIndexOfPreviouslySelectedItemInListvieW_(2) = CommandsListView2.SelectedItems(0).Index Then Exit Sub
            ProcessCommandsListviewsNavHistoryCapture(2)
            globalIndexOfCurrentlySelectedItemInListvieW_(2) = CommandsListView2.SelectedItems(0).Index
            ' The path is rebuilt from the stored selections of the levels above. Each higher
            ' listview needs a valid current row for these lookups to succeed.
            Dim Command1Index As Integer = CommandsListView1.Items.Item(globalIndexOfCurrentlySelectedItemInListvieW_(1)).Tag.MyCommandItemIndex
            Dim Command2Index As Integer = CommandsListView2.Items.Item(globalIndexOfCurrentlySelectedItemInListvieW_(2)).Tag.MyCommandItemIndex
            ' The selection is stored on the collection at this depth, and that collection then
            ' becomes the current branch.
            myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(Command1Index).SubCommandsCollection.CurrentlySelectedItemIndex = Command2Index
            globalCurrentMyCommandItemsBrancH_ = myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(Command1Index).SubCommandsCollection
            ProcessCommandsListviews(2)
            globalIndexOfPreviouslySelectedItemInListvieW_(2) = globalIndexOfCurrentlySelectedItemInListvieW_(2)
        End If
        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("CommandsListView2_SelectedIndexChanged", False)
    End Sub
    Public Sub CommandsListView3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandsListView3.SelectedIndexChanged
        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("CommandsListView3_SelectedIndexChanged", True)
        If CommandsListView3.SelectedItems.Count > 0 Then
            'Do not capture if the previously selected item is about to be reselected
            If globalIndexOfPreviouslySelectedItemInListvieW_(3) = CommandsListView3.SelectedItems(0).Index Then Exit Sub
            ProcessCommandsListviewsNavHistoryCapture(3)
            globalIndexOfCurrentlySelectedItemInListvieW_(3) = CommandsListView3.SelectedItems(0).Index
            Dim Command1Index As Integer = CommandsListView1.Items.Item(globalIndexOfCurrentlySelectedItemInListvieW_(1)).Tag.MyCommandItemIndex
            Dim Command2Index As Integer = CommandsListView2.Items.Item(globalIndexOfCurrentlySelectedItemInListvieW_(2)).Tag.MyCommandItemIndex
            Dim Command3Index As Integer = CommandsListView3.Items.Item(globalIndexOfCurrentlySelectedItemInListvieW_(3)).Tag.MyCommandItemIndex
            ' This is the same walk one level deeper: level n follows SubCommandsCollection n-1
            ' times from the tree root.
            myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(Command1Index).SubCommandsCollection.Item(Command2Index).SubCommandsCollection.CurrentlySelectedItemIndex = Command3Index
            globalCurrentMyCommandItemsBrancH_ = myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(Command1Index).SubCommandsCollection.Item(Command2Index).SubCommandsCollection
            ProcessCommandsListviews(3)
            globalIndexOfPreviouslySelectedItemInListvieW_(3) = globalIndexOfCurrentlySelectedItemInListvieW_(3)
        End If
        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("CommandsListView3_SelectedIndexChanged", False)
    End Sub
    Public Sub CommandsListView4_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommandsListView4.SelectedIndexChanged
        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("CommandsListView4_SelectedIndexChanged", True)
        If CommandsListView4.SelectedItems.Count > 0 Then
            'Do not capture if the previously selected item is about to be reselected
            If globalIndexOfPreviouslySelectedItemInListvieW_(4) = CommandsListView4.SelectedItems(0).Index Then Exit Sub
            ProcessCommandsListviewsNavHistoryCapture(4)
            globalIndexOfCurrentlySelectedItemInListvieW_(4) = CommandsListView4.SelectedItems(0).Index
            Dim Command1Index As Integer = CommandsListView1.Items.Item(globalIndexOfCurrentlySelectedItemInListvieW_(1)).Tag.MyCommandItemIndex
            Dim Command2Index As Integer = CommandsListView2.Items.Item(globalIndexOfCurrentlySelectedItemInListvieW_(2)).Tag.MyCommandItemIndex
            Dim Command3Index As Integer = CommandsListView3.Items.Item(globalIndexOfCurrentlySelectedItemInListvieW_(3)).Tag.MyCommandItemIndex
            Dim Command4Index As Integer = CommandsListView4.Items.Item(globalIndexOfCurrentlySelectedItemInListvieW_(4)).Tag.MyCommandItemIndex
            myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(Command1Index).SubCommandsCollection.Item(Command2Index).SubCommandsCollection.Item(Command3Index).SubCommandsCollection.CurrentlySelectedItemIndex = Command4Index
            globalCurrentMyCommandItemsBrancH_ = myCommandsTreE_(globalCurrentMyListviewTreeIndeX_).Item(Command1Index).SubCommandsCollection.Item(Command2Index).SubCommandsCollection.Item(Command3Index).SubCommandsCollection
            ProcessCommandsListviews(4)
            globalIndexOfPreviouslySelectedItemInListvieW_(4) = globalIndexOfCurrentlySelectedItemInListvieW_(4)
        End If
        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("CommandsListView4_SelectedIndexChanged", False)
    End Sub
#End Region

#End Region


End Class
