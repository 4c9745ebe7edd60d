' Handles the main form's menu, toolbar, button, context-menu, navigation and key events, mostly
' by setting shared form-level Boolean request flags and then passing control to helpers such as
' ProcessLastCommandsListView and Core_Functions.ExecuteCMD. Several handlers set flags like
' globalBuildCommandStrinG_ or globalProcessItemsColorS_ before one
' ProcessLastCommandsListView(False, False, False, False) call, so that call does the requested
' work. Execution handlers clear globalFalseReturnPresS_ and pass the trimmed
' globalInternalFinalCommandStrinG_ to ExecuteCMD. The back/forward handlers share
' globalNavigationHistoryPositioN_ and a direction flag with UpdateAndDisplayBackForwardListBox.
' Option Compare Text makes every = and <> string comparison here case-insensitive, including the
' ParentName checks and the test against findCommandErrorMessagE_.
Option Compare Text

Imports alnerel
Imports Microsoft.Win32
Imports System.Security.AccessControl
Imports System.ComponentModel.Component
Imports System.Management

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Click Functions"


    Private Sub AppendPipeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' HasExited throws if procesS_ has no process associated with it, so procesS_ must have
        ' been started at least once before this runs.
        If procesS_.HasExited = False Then
            ' SendKeys types into whichever window is active, so the process window is brought
            ' forward by its id before the keys are sent.
            AppActivate(procesS_.Id)
            SendKeys.SendWait(" | ")
            ' WaitForExit(500) acts here as a pause of at most half a second before Activate gives
            ' focus back to this form.
            procesS_.WaitForExit(500)
            Activate()
        Else
            ' Starts procesS_ again with its existing StartInfo, then uses the same bounded wait
            ' before reactivating the form.
            procesS_.Start()
            procesS_.WaitForExit(500)
            Activate()

        End If
    End Sub

    Private Sub CommandSearchTextBox_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub

    Private Sub FindCommandButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub SecurityMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SecurityMenuItem.Click

    End Sub

    Private Sub ProcessServiceMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProcessServiceMenuItem.Click

    End Sub

    Private Sub InternetMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InternetMenuItem.Click

    End Sub

    Private Sub HelpSubMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpSubMenuItem.Click

        ' The help page path is the application folder plus a Help subfolder and the file name.
        ' Navigate is issued before Show, so the page starts loading as the dialog appears.
        HelpDialog.WebBrowser1.Navigate(IO.Path.Combine(My.Application.Info.DirectoryPath, "Help", "CX Help.htm"))
        HelpDialog.Show()
    End Sub

  
    Private Sub AboutMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutMenuItem.Click
        AboutBox1.Show()
    End Sub

    
    Private Sub ExitMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitMenuItem.Click
        Close()
    End Sub

   
    Private Sub ClearSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearSelected.Click
        Dim currentIndexLocal_ As Integer

        ' A negative index means no item is selected, and the handler then does nothing.
        currentIndexLocal_ = globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex

        If currentIndexLocal_ >= 0 Then
            ' Only editable items are cleared. Read-only items get a message and return before any
            ' control or the list view is touched.
            If globalCurrentMyCommandItemsBrancH_.Item(currentIndexLocal_).IsReadOnly = False Then
                ' Each control that the item's input type uses is reset. Combo boxes go back to
                ' index 0, which requires at least one entry, because setting index 0 on an empty
                ' ComboBox throws.
                Select Case globalCurrentMyCommandItemsBrancH_.Item(currentIndexLocal_).InputControlType
                    Case InputControlTypeEnum.TextBox
                        MultiInputText.Text = ""
                    Case InputControlTypeEnum.CheckBox
                        InputCheckBox.Checked = False
                    Case InputControlTypeEnum.CheckBoxAndCombobox
                        ComboBox1.SelectedIndex = 0
                        InputCheckBox.Checked = False
                    Case InputControlTypeEnum.ComboBox
                        ComboBox1.SelectedIndex = 0
                    Case InputControlTypeEnum.TextAndComboBox
                        ComboBox1.SelectedIndex = 0
                        MultiInputText.Text = ""
                    Case InputControlTypeEnum.TextAndCheckBox
                        MultiInputText.Text = ""
                        InputCheckBox.Checked = False
                End Select
                ' Rebuilds the list view state from the controls that were just cleared.
                ProcessLastCommandsListView(False, False, False, False)
            Else
                MsgBox("Green colored switches are read-only", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Exception")
                Return

            End If
        End If


    End Sub

    Private Sub ClearAllCheckboxesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearAllCheckboxesToolStripMenuItem.Click
        Dim iteM_ As Integer, currentIndex_ As Integer
        ' currentIndex_ is read here but is not used by the rest of this handler.
        currentIndex_ = globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex

        ' This flag is True only while the loop below unchecks rows.
        globalDoingBatchUncheckinG_ = True

        ' The loop bound is the list view's row count, but each pass indexes the branch, so the
        ' branch needs at least as many items as there are rows.
        For iteM_ = 0 To LastCommandsListView.Items.Count - 1
            If globalCurrentMyCommandItemsBrancH_.Item(iteM_).IsReadOnly = False Then
                ' The row is found through the item's ListviewIndex and not through the loop
                ' counter, so branch order and row order may differ.
                LastCommandsListView.Items(globalCurrentMyCommandItemsBrancH_.Item(iteM_).ListviewIndex).Checked = False
            End If
            ' Dependency processing is requested if any item has dependency policies, read-only
            ' ones included, because this test runs outside the IsReadOnly check.
            If Len(globalCurrentMyCommandItemsBrancH_.Item(iteM_).DependencyPolicies) > 0 Then
                globalProcessAllItemDependencieS_ = True
            End If
        Next

        ' After the batch, all four processing flags are raised so that the single
        ' ProcessLastCommandsListView call below redoes exclusivity, the command string, control
        ' loading and colours once.
        globalDoingBatchUncheckinG_ = False
        globalProcessSelectedItemExclusivitY_ = True
        globalBuildCommandStrinG_ = True
        globalLoadItemDataFromTreeIntoControlS_ = True
        globalProcessItemsColorS_ = True
        Core_Functions.ProcessLastCommandsListView(False, False, False, False)

    End Sub

   
    Private Sub StopExecutionButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StopExecutionButton.Click
        ' globalFalseReturnPresS_ is cleared only for this call and restored to True right after
        ' it. ^C is SendKeys notation for Ctrl+C.
        globalFalseReturnPresS_ = False
        Core_Functions.ExecuteCMD("^C", False, False, False, OverwriteModeEnum.Default, "", False, False, False)
        globalFalseReturnPresS_ = True
    End Sub
   
    Private Sub ClearOutputScreenButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearOutputScreenButton.Click
        ' Same clear-call-restore pattern as the stop button. "Cls {ENTER}" is the cls command
        ' followed by the Enter key in SendKeys notation, and the eighth ExecuteCMD argument is
        ' True only here.
        globalFalseReturnPresS_ = False
        Core_Functions.ExecuteCMD("Cls {ENTER}", False, False, False, OverwriteModeEnum.Default, "", False, True, False)
        globalFalseReturnPresS_ = True
    End Sub
   
    Private Sub ResetAllButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetAllButton.Click
        ' Resetting is skipped completely while the options list view is hidden.
        If LastCommandsListView.Visible = True Then
            ResetListView(LastCommandsListView, globalCurrentMyCommandItemsBrancH_)
            ClearAndHideInputControls(False, False)
            globalProcessItemsColorS_ = True
            globalProcessAllItemDependencieS_ = True
            globalBuildCommandStrinG_ = True
            globalLoadItemDataFromTreeIntoControlS_ = True


            ' The two DHCP scope branches compare names case-insensitively under Option Compare
            ' Text. Each clears its stored scope and restores the Switch text of one fixed node in
            ' myCommandsTreE_(6): child 6 for MScope and child 7 for Scope.
            If globalCurrentMyCommandItemsBrancH_.ParentName = "Netsh DHCP Server MScope Set MScope" Then
                globalDHCPMscopE_ = ""
                myCommandsTreE_(6).Item(netshParentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).Switch = "MScope"
            ElseIf globalCurrentMyCommandItemsBrancH_.ParentName = "Netsh DHCP Server Scope Set Scope" Then
                globalDHCPScopE_ = ""
                myCommandsTreE_(6).Item(netshParentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).Switch = "Scope"
            End If
            ' The flags set above are acted on by this one refresh, and the cut/copy/paste states
            ' are updated afterwards for the reset controls.
            ProcessLastCommandsListView(False, False, False, False)
            ProcessCutCopyPasteStates()

        End If
    End Sub

    Private Sub AutocompleteListBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutocompleteListBox.Click
        ' A click in the autocomplete list applies the clicked entry through the Autocomplete
        ' module.
        Autocomplete.ProcessAutoCompleteSelect()
    End Sub

    Private Sub CommandSearchTextBox_Lostfocus(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CommandSearchTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    
#End Region

#Region "Form Events"

    Private Sub CommandBox_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommandBox.GotFocus
        ' Cut, copy and paste availability is recomputed whenever the command box gains or loses
        ' focus.
        ProcessCutCopyPasteStates()
    End Sub

    Private Sub CommandBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CommandBox.KeyUp
        ' Enter runs the internally built command string, not the visible CommandBox text.
        ' globalFalseReturnPresS_ is left False afterwards, unlike the stop and clear buttons.
        If e.KeyCode = Keys.Enter Then
            globalFalseReturnPresS_ = False
            Core_Functions.ExecuteCMD(Trim(globalInternalFinalCommandStrinG_), False, True, False, OverwriteModeEnum.Default, "", True, False, True)
        End If
    End Sub

    Private Sub CommandBox_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommandBox.VisibleChanged
        
    End Sub

    Private Sub CommandBox_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommandBox.LostFocus
        ProcessCutCopyPasteStates()
    End Sub

    Private Sub CommandBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommandBox.TextChanged
        ' The tracing calls come in an entry/exit pair (True then False) around the body, and both
        ' test the same flag.
        If globalExecutionTracingEnableD_ = True Then
            Core_Functions.ProcessExecutionTracing("CommandBox_TextChanged", True)
        End If

        ' Button and menu states are updated only while the first tab is selected.
        If MainTabControl.SelectedIndex = 0 Then

            ' Execute is enabled only when the box has text, that text is not the find-command
            ' error message (compared case-insensitively), and globalNoExecutE_ is False. And
            ' evaluates every operand, with no short-circuit.
            If CommandBox.Text.Length > 0 And CommandBox.Text <> findCommandErrorMessagE_ _
            And globalNoExecutE_ = False Then
                ExecuteCommandButton.Enabled = True
            Else
                ExecuteCommandButton.Enabled = False

            End If

            If CommandBox.Text.Length > 0 Then
                CommandBoxCopyToolStripMenuItem.Enabled = True
                ' While the setting is on, tutor step 4 is shown on every text change that leaves
                ' the box non-empty.
                If My.Settings.QuickTutorEnabled = True Then
                    DisplayQuickTutor(4)
                End If

            Else
                CommandBoxCopyToolStripMenuItem.Enabled = False
            End If
        End If

        If globalExecutionTracingEnableD_ = True Then
            Core_Functions.ProcessExecutionTracing("CommandBox_TextChanged", False)
        End If

    End Sub
#End Region

    Private Sub PreferencesMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreferencesMenuItem.Click
        ' Each preference control is loaded from its saved setting before the dialog opens, so the
        ' dialog always starts from the stored values.
        PreferencesWindow.AutoQuoteCheckBox.Checked = My.Settings.AutoQuotePadding
        PreferencesWindow.MaskPasswordsCheckBox.Checked = My.Settings.PasswordMaskingEnabled
        PreferencesWindow.SwitchSyntaxHighlightingCheckBox.Checked = My.Settings.SelectedSwitchSyntaxHighlightingEnabled
        PreferencesWindow.DependencySystemCheckBox.Checked = My.Settings.DependencySystemEnabled
        PreferencesWindow.OpenRedirFilesCheckBox.Checked = My.Settings.DisplayFilesAfterRedirection
        PreferencesWindow.AutoCompleteCapturedLabel.Text = "Captured Entries: " & globalAutocompleteStorE_.Count
        PreferencesWindow.AutoCompleteCheckBox.Checked = My.Settings.AutoCompleteEnabled
        ' NumericUpDown.Value throws if the stored setting lies outside the control's Minimum and
        ' Maximum, so the saved depths and counts must stay within those ranges.
        PreferencesWindow.MaxAutoCompleteNumericUpDown.Value = My.Settings.MaximumAutoCompleteItems
        PreferencesWindow.CaptureAutocompletePasswordsCheckBox.Checked = My.Settings.CapturePasswordsForAutoComplete
        ' The password-capture checkbox and the maximum-count box are enabled only when
        ' autocomplete is checked.
        PreferencesWindow.CaptureAutocompletePasswordsCheckBox.Enabled = PreferencesWindow.AutoCompleteCheckBox.Checked
        PreferencesWindow.MaxAutoCompleteNumericUpDown.Enabled = PreferencesWindow.AutoCompleteCheckBox.Checked
        ' The clear button is enabled only when at least one captured entry exists.
        If globalAutocompleteStorE_.Count > 0 Then
            PreferencesWindow.ClearAutoCompleteButton.Enabled = True
        Else
            PreferencesWindow.ClearAutoCompleteButton.Enabled = False
        End If
        PreferencesWindow.NavigationHistoryCountBox.Value = My.Settings.NavigationHistoryDepth
        PreferencesWindow.ExecutionHistoryCountBox.Value = My.Settings.ExecutionHistoryDepth
        ' Opened modally with this form as owner, so the handler waits until the preferences
        ' window closes.
        PreferencesWindow.ShowDialog(Me)
    End Sub

   
    Private Sub ClearToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearToolStripMenuItem.Click
        ' Empties the option text box, then refreshes the list view from the changed input.
        MultiInputText.Text = ""
        ProcessLastCommandsListView(False, False, False, False)
    End Sub

    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click
        CutText()
    End Sub

    Private Sub CopyToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        CopyText()
    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        PasteText()
    End Sub

    Private Sub PasteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripButton.Click
        PasteText()
    End Sub

    Private Sub CopyToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripButton.Click
        CopyText()
    End Sub

    Private Sub CutToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripButton.Click
        CutText()
    End Sub

 
    Private Sub CutMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutMenuItem.Click
        CutText()
    End Sub

    Private Sub CopyMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyMenuItem.Click
        CopyText()
    End Sub

    Private Sub PasteMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteMenuItem.Click
        PasteText()
    End Sub

    Private Sub SystemMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SystemMenuItem.Click

    End Sub
   
   
    ''' <summary>
    ''' With no selection, Copy would copy nothing, so the whole text is selected just long enough
    ''' to copy it.
    ''' </summary>
    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Not wired: Copy in the option text box's menu runs CopyToolStripMenuItem_Click_1, and Copy
        ' in the command box's menu runs CommandBoxCopyToolStripMenuItem_Click. Wired to the first
        ' as well, this overwrote the copied option text with the command box's shown text.
        ' With no selection the whole box is copied and then deselected, so the visible selection
        ' is left as it was.
        If CommandBox.SelectionLength = 0 Then
            CommandBox.SelectAll()
            CommandBox.Copy()
            CommandBox.DeselectAll()
        Else

            CommandBox.Copy()
        End If

    End Sub

    Private Sub AutomaticQuoteMarksToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutomaticQuoteMarksToolStripMenuItem.Click
        ' The guard reads the list view's selection index, but the item is located through the
        ' branch's CurrentlySelectedItemIndex, so both must refer to the same selection.
        If globalIndexOfCurrentlySelectedItemInListvieW_(MyListviewIndexes.LastCommandsListview) >= 0 Then
            globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).AutoQuote = AutomaticQuoteMarksToolStripMenuItem.Checked
            ' An item in a shared-values group (index above 0) passes its new AutoQuote value on
            ' to the group through ProcessSharedItems.
            If globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).SharedValuesGroupIndex > 0 Then
                ProcessSharedItems(globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex), True)
            End If
            ' The command string is rebuilt because auto-quoting changes how the item's value
            ' appears in it.
            globalBuildCommandStrinG_ = True
            ProcessLastCommandsListView(False, False, False, False)
        End If
    End Sub


    Private Sub ClearHistoryWindowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearHistoryWindowToolStripMenuItem.Click
        ' Once the history is empty, both the clear and copy-selected items are disabled.
        ExecutionHistoryListView.Items.Clear()
        ClearHistoryWindowToolStripMenuItem.Enabled = False
        CopySelectedToolStripMenuItem.Enabled = False
        ' The selection handler is called directly with Nothing for both arguments so it refreshes
        ' against the empty list, so that handler must not rely on sender or e.
        HistoryListView_SelectedIndexChanged(Nothing, Nothing)
    End Sub

   
   
    Private Sub CopySelectedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopySelectedToolStripMenuItem.Click
        CopyText()
    End Sub

    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If globalExecutionTracingEnableD_ = True Then
            Core_Functions.ProcessExecutionTracing("Form1_KeyUp", True)
        End If

        ' Only Caps Lock and Num Lock release events update the status display.
        If e.KeyCode = Keys.CapsLock Or e.KeyCode = Keys.NumLock Then
            SetSpecialKeysStatus()
        End If

        If globalExecutionTracingEnableD_ = True Then
            Core_Functions.ProcessExecutionTracing("Form1_KeyUp", False)
        End If
    End Sub

    Private Sub ExecuteScriptMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExecuteScriptMenuItem.Click
        ' The dialog result is not checked; a cancel is detected afterwards through an empty
        ' FileName.
        OpenFileDialog1.ShowDialog()
        globalFalseReturnPresS_ = False
        ' Execution history capture is switched off for running a script and is not switched back
        ' on in this handler.
        globalCaptureExecutionHistorY_ = False
        ' The chosen path is quoted so that spaces in it do not split it. A cancelled dialog leaves
        ' FileName empty, and the empty string types nothing.
        Core_Functions.ExecuteCMD(If(OpenFileDialog1.FileName = "", "", """" & OpenFileDialog1.FileName & """"), False, True, False, OverwriteModeEnum.Default, "", True, False, True)
        ' Reset puts the dialog back to its defaults, FileName included, so the next script
        ' selection starts empty.
        OpenFileDialog1.Reset()
    End Sub

    Private Sub HomepageSubMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomepageSubMenuItem.Click
        GotoWebsite()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        GotoWebsite()
    End Sub

    Private Sub UpdateSubMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateSubMenuItem.Click
        ' The outer Try catches failures from contacting the deployment server during
        ' CheckForUpdate. The inner Try separately catches failures of the update itself, so each
        ' shows its own message.
        Try
            If My.Application.IsNetworkDeployed = True Then
                Dim updateCheckLocal_ As Boolean = My.Application.Deployment.CheckForUpdate
                If updateCheckLocal_ = True Then
                    If MsgBox("An updated version is available. Do you wish to update?", MsgBoxStyle.YesNo, "VellaRen Updates") = MsgBoxResult.Yes Then
                        Try
                            ' A successful update only takes effect after the application
                            ' restarts, as the message that follows says.
                            My.Application.Deployment.Update()
                            MsgBox("Update Complete. Please restart VellaRen to effect changes", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "VellaRen Updates")
                        Catch ex As Exception
                            MsgBox("Update could not Complete. This could be due to the security polices in effect. Please visit www.shelltools.example for support.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "VellaRen Updates")
                        End Try
                    End If
                Else
                    MsgBox("No updates are available", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "VellaRen Updates")
                End If
            Else
                ' Applications not installed through ClickOnce have no deployment to check, so
                ' only this message is shown.
                MsgBox("Application is not ClickOnce deployed")
            End If

        Catch ex As Exception
            MsgBox("The VellaRen update page could not be contacted possibly due to network unavailability. Make sure you are connected to the internet. If you are connected to the internet but cannot check for updates, please visit www.shelltools.example for support.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "VellaRen Updates")
        End Try

    End Sub

    Private Sub RunAsMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RunAsMenuItem.Click
        ' Opens the login form modally.
        LoginForm1.ShowDialog()
    End Sub

    Private Sub CommandBoxCopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommandBoxCopyToolStripMenuItem.Click
        ' Focus is moved to the command box before the shared CopyText runs. This is the only
        ' difference from the other copy handlers here.
        CommandBox.Focus()
        CopyText()
    End Sub

    Private Sub SupportSubMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupportSubMenuItem.Click

        Dim systemDriveLetter_ As String
        ' If SystemDrive is not set, the returned Nothing concatenates as an empty string, and the
        ' browser path then starts at the root of the current drive.
        systemDriveLetter_ = System.Environment.GetEnvironmentVariable("SystemDrive")
        Shell(systemDriveLetter_ + "\Program Files\Internet Explorer\iexplore.exe http://www.shelltools.example/support.aspx", AppWinStyle.NormalFocus)
    End Sub

    Private Sub BackNavigationButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackNavigationButton.Click
        ' Argument 1 with False is the back direction without showing the list. Selecting index 0
        ' raises SelectedIndexChanged when the selection actually changes, and that handler then
        ' moves one step back.
        UpdateAndDisplayBackForwardListBox(1, False)
        BackForwardNavigationListBox.SelectedIndex = 0
    End Sub

   
    Private Sub BackListButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackListButton.Click
        ' Clicking the back list button while the back list is already open closes it, so the
        ' button toggles. Otherwise the back list is built and shown.
        If BackForwardNavigationListBox.Visible And globalNavigationHistoryListboxBackDirectioN_ = True Then
            BackForwardNavigationListBox.Visible = False
        Else
            UpdateAndDisplayBackForwardListBox(1, True)
        End If

    End Sub

    Private Sub BackForwardNavigationListBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BackForwardNavigationListBox.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Escape closes the list without navigating.
            BackForwardNavigationListBox.Visible = False
        End If
    End Sub

    Private Sub BackForwardNavigationListBox_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackForwardNavigationListBox.LostFocus
        ' Losing focus closes the list, so clicking elsewhere dismisses it.
        BackForwardNavigationListBox.Visible = False

    End Sub


    Private Sub BackForwardNavigationListBox_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackForwardNavigationListBox.VisibleChanged
        ' Every way of hiding the list (Escape, lost focus, a selection, toggling) passes through
        ' here, which hides the picture box and resets both list buttons to the system control
        ' colour.
        If BackForwardNavigationListBox.Visible = False Then
            PictureBox.Visible = False
            BackListButton.BackColor = Color.FromName("control")
            ForwardListButton.BackColor = Color.FromName("control")
        End If
    End Sub

    Private Sub BackForwardNavigationListBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackForwardNavigationListBox.SelectedIndexChanged
        If BackForwardNavigationListBox.SelectedItems.Count > 0 Then
            Dim newCmdHist_ As Boolean = False, currentLocalSyntax_ As String, currentLocalCommandString_ As String
            ' The syntax and command string values are computed here but are not used further in
            ' this handler.
            currentLocalSyntax_ = globalNavigationHistoryTreE_.Branch(globalNavigationHistoryTreE_.Count).InternalSyntax
            currentLocalCommandString_ = BuildCommandString(3, 7)
            ' From position -1, the current command is first captured into history when one is
            ' selected, and the result tells whether an entry was added.
            If globalNavigationHistoryPositioN_ = -1 And CommandsListView1.SelectedItems.Count > 0 Then
                newCmdHist_ = CaptureNavigationHistory(True)
            End If
            If globalNavigationHistoryListboxBackDirectioN_ Then
                If globalNavigationHistoryPositioN_ = -1 Then
                    If newCmdHist_ = True Then
                        ' Count is read after the capture. For example, with Count 5 after a
                        ' capture and index 2 picked, the position is 5 - 3 = 2. Without a capture
                        ' it would be 5 - 2 = 3.
                        globalNavigationHistoryPositioN_ = globalNavigationHistoryTreE_.Count - (BackForwardNavigationListBox.SelectedIndex + 1)
                    Else
                        globalNavigationHistoryPositioN_ = globalNavigationHistoryTreE_.Count - BackForwardNavigationListBox.SelectedIndex

                    End If
                Else
                    ' From a position already in history, the pick moves back SelectedIndex + 1
                    ' steps. For example, position 3 and index 0 give 2.
                    globalNavigationHistoryPositioN_ = globalNavigationHistoryPositioN_ - (BackForwardNavigationListBox.SelectedIndex + 1)

                End If
            Else
                ' Forward moves the same way upward. For example, position 3 and index 1 give 3 +
                ' 2 = 5.
                globalNavigationHistoryPositioN_ = globalNavigationHistoryPositioN_ + (BackForwardNavigationListBox.SelectedIndex + 1)
            End If

            ' Capture is switched off around GoToNavigationHistory and on again after it, and the
            ' processing flag is True only for that span. The list is hidden before the jump.
            globalProcessingNavigationHistorY_ = True
            BackForwardNavigationListBox.Visible = False
            globalCaptureNavigationHistorY_ = False
            GoToNavigationHistory(globalNavigationHistoryPositioN_)
            globalCaptureNavigationHistorY_ = True
            globalProcessingNavigationHistorY_ = False
        End If
    End Sub


   
    Private Sub ForwardListButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ForwardListButton.Click
        ' Mirrors the back list button: a second click while the forward list is shown closes it,
        ' otherwise the forward list (argument 2) is built and shown.
        If BackForwardNavigationListBox.Visible And globalNavigationHistoryListboxBackDirectioN_ = False Then
            BackForwardNavigationListBox.Visible = False
        Else
            UpdateAndDisplayBackForwardListBox(2, True)

        End If

    End Sub

    Private Sub ForwardNavigationButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ForwardNavigationButton.Click
        ' Argument 2 with False is the forward direction. Setting index 0 then lets the selection
        ' handler move one step forward.
        UpdateAndDisplayBackForwardListBox(2, False)
        BackForwardNavigationListBox.SelectedIndex = 0

    End Sub

  

#Region "Context Menus"

    Private Sub LastListviewContextMenuStrip_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LastListviewContextMenuStrip.VisibleChanged

        ' Menu items are enabled only as the menu opens, from the state of the selected item at
        ' that moment.
        If LastListviewContextMenuStrip.Visible = True Then
            Dim iteM_ As Integer

            If globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex >= 0 Then
                ' And binds tighter than Or, so this reads as: disabled, or (not set and not
                ' checked). An enabled item that has either a value or a check therefore keeps
                ' Clear Selected available.
                If globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).IsDisabled Or ListviewItemIsSet(globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex)) = False And globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).IsCheckedInListview = False Then
                    ClearSelected.Enabled = False
                Else
                    ClearSelected.Enabled = True
                End If

                If globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).IsDisabled = False Then
                    Select Case globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).InputControlType
                        ' Auto-quote applies only to input types that have a text box, and the
                        ' menu check mirrors the item's current AutoQuote value.
                        Case InputControlTypeEnum.TextBox, InputControlTypeEnum.TextAndComboBox, InputControlTypeEnum.TextAndCheckBox
                            AutomaticQuoteMarksToolStripMenuItem.Checked = globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).AutoQuote
                            AutomaticQuoteMarksToolStripMenuItem.Enabled = True
                        Case Else
                            AutomaticQuoteMarksToolStripMenuItem.Enabled = False
                    End Select
                Else
                    AutomaticQuoteMarksToolStripMenuItem.Enabled = False
                End If

            Else
                ClearSelected.Enabled = False
                AutomaticQuoteMarksToolStripMenuItem.Enabled = False

            End If
            ' Clear All is enabled if any branch item is checked; the loop stops at the first
            ' checked item.
            ClearAllCheckboxesToolStripMenuItem.Enabled = False
            For iteM_ = 0 To globalCurrentMyCommandItemsBrancH_.Count - 1
                If globalCurrentMyCommandItemsBrancH_.Item(iteM_).IsCheckedInListview = True Then
                    ClearAllCheckboxesToolStripMenuItem.Enabled = True
                    Exit For
                End If
            Next
        End If

    End Sub
#End Region

    Private Sub Dummy_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Dummy.KeyUp
        If globalExecutionTracingEnableD_ = True Then
            Core_Functions.ProcessExecutionTracing("Dummy_KeyUp", True)
        End If
        ' Enter runs the built command in the same way as the Execute button. Any other key moves
        ' the selection in the options list view.
        If e.KeyCode = Keys.Enter Then

            globalFalseReturnPresS_ = False
            Core_Functions.ExecuteCMD(Trim(globalInternalFinalCommandStrinG_), False, True, False, OverwriteModeEnum.Default, "", True, False, True)
        Else
            SelectAboveOrBelowCurrentlySelectedListview7Item(LastCommandsListView, e)
        End If
        If globalExecutionTracingEnableD_ = True Then
            Core_Functions.ProcessExecutionTracing("Dummy_KeyUp", False)
        End If
    End Sub

   
    Private Sub LastCommandsListView_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LastCommandsListView.LostFocus
        If globalExecutionTracingEnableD_ = True Then
            Core_Functions.ProcessExecutionTracing("LastCommandsListView_LostFocus", True)
        End If
        ' Cut, copy and paste states are refreshed only if MultiInputText does not report focus at
        ' this point.
        If MultiInputText.Focused = False Then
            ProcessCutCopyPasteStates()
        End If
        If globalExecutionTracingEnableD_ = True Then
            Core_Functions.ProcessExecutionTracing("LastCommandsListView_LostFocus", False)
        End If
    End Sub

    Private Sub MultiInputTextContextMenuStrip_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MultiInputTextContextMenuStrip.VisibleChanged
        ' Opening the context menu on an unfocused text box focuses it first, so the box the menu
        ' belongs to holds focus while the menu is open.
        If MultiInputTextContextMenuStrip.Visible = True And MultiInputText.Focused = False Then
            MultiInputText.Focus()
        End If
    End Sub

    Private Sub CommandBoxContextMenu_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommandBoxContextMenu.VisibleChanged
        ' Same as for the option text box: the command box is focused when its context menu opens.
        If CommandBoxContextMenu.Visible = True And CommandBox.Focused = False Then
            CommandBox.Focus()
        End If
    End Sub

    Private Sub ExecuteAndOutputToClipboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub FileAndFolderMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileAndFolderMenuItem.Click

    End Sub

    Private Sub ExecuteCommandButton_ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExecuteCommandButton.ButtonClick
        globalFalseReturnPresS_ = False
        ' Main execute path. It trims the built command and uses the same arguments as the Enter
        ' key in the command box.
        Core_Functions.ExecuteCMD(Trim(globalInternalFinalCommandStrinG_), False, True, False, OverwriteModeEnum.Default, "", True, False, True)
    End Sub

    

    Private Sub ExecuteAndRedirectOutputToClipboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExecuteAndRedirectToClipboardToolStripMenuItem.Click
        globalFalseReturnPresS_ = False
        ' Identical to the Execute button call except that the fourth ExecuteCMD argument is True.
        Core_Functions.ExecuteCMD(Trim(globalInternalFinalCommandStrinG_), False, True, True, OverwriteModeEnum.Default, "", True, False, True)
    End Sub

    Private Sub PasteInCommandPromptWithoutExecutingToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PasteToCommandPromptWithoutExecutingToolStripMenuItem.Click
        ' Runs only when the command box shows text. Len of Nothing is 0, so a null Text also does
        ' nothing.
        If Len(CommandBox.Text) > 0 Then
            globalFalseReturnPresS_ = False
            ' Unlike the other execute paths, the command string is passed without trimming and
            ' the second argument is True.
            Core_Functions.ExecuteCMD(globalInternalFinalCommandStrinG_, True, True, False, OverwriteModeEnum.Default, "", True, False, True)

        End If
    End Sub

    Private Sub NewOverwriteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewOverwriteToolStripMenuItem.Click
        Dim fileLocation_ As String
        ' Browse returns an empty string when no file is chosen, and the Len check below then
        ' skips execution.
        fileLocation_ = Browse(11, "Text Files(*.txt)|*.txt", True, False, False)
        If Len(fileLocation_) > 0 Then
            globalFalseReturnPresS_ = False
            ' The chosen file path goes in the sixth argument, with New_File_Overwrite as the
            ' mode.
            Core_Functions.ExecuteCMD(Trim(globalInternalFinalCommandStrinG_), False, True, False, OverwriteModeEnum.New_File_Overwrite, fileLocation_, True, False, True)

        End If
    End Sub

    Private Sub AppendToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AppendToolStripMenuItem.Click
        Dim fileLocation_ As String
        ' Same flow as the overwrite item, but with a different Browse mode and Append_File as the
        ' output mode.
        fileLocation_ = Browse(10, "Text Files(*.txt)|*.txt", True, False, False)
        If Len(fileLocation_) > 0 Then
            globalFalseReturnPresS_ = False
            Core_Functions.ExecuteCMD(Trim(globalInternalFinalCommandStrinG_), False, True, False, OverwriteModeEnum.Append_File, fileLocation_, True, False, True)

        End If
    End Sub

   
    Private Sub LastCommandsListViewGroupBox_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LastCommandsListViewGroupBox.VisibleChanged
        ' The Created test keeps this from running while the form is still being built, when the
        ' group box's visibility can change before the form exists.
        If LastCommandsListViewGroupBox.Visible = False And Me.Created = True Then
            ProcessResetAllButtonEnabledState()
        End If
    End Sub


    Private Sub ExecuteAndOutputOneScreenAtATimeMoreToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExecuteAndOutputOneScreenAtATimeMoreToolStripMenuItem.Click
        Dim moreCommandString_ As String
        globalFalseReturnPresS_ = False
        ' Pipes the command through more so output comes one screen at a time. For example, "dir "
        ' becomes "dir | more".
        moreCommandString_ = Trim(globalInternalFinalCommandStrinG_) & " | more"

        Core_Functions.ExecuteCMD(moreCommandString_, False, True, False, OverwriteModeEnum.Default, "", True, False, True)

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click

    End Sub


 
    Private Sub ExecutionTracingTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExecutionTracingTextBox2.TextChanged

        ' The timer is started only if it is not already running and no newline change is in
        ' progress.
        If Not ExecutionTracingTimer.Enabled And executionTracingNewlineModificatioN_ = False Then
            ExecutionTracingTimer.Start()
        End If
        ' The counter goes back to 0 on every text change, even while the timer is already
        ' running, so it always counts from the latest change.
        executionTracingTimerCounteR_ = 0
    End Sub

End Class
