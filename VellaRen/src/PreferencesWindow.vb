Public Class PreferencesWindow

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click

        Dim savePreferences As Boolean = False

        ' Close does not end this handler; everything below still runs.
        Me.Close()

        My.Settings.MaximumAutoCompleteItems = Convert.ToInt32(MaxAutoCompleteNumericUpDown.Value)

        If globalAutocompleteStorE_.Count > My.Settings.MaximumAutoCompleteItems Then
            ' Counts down so each RemoveAt leaves lower indices in place, keeping the first
            ' Maximum items. With 15 entries and a maximum of 10, indices 14 through 10 are
            ' removed.
            For counter As Integer = globalAutocompleteStorE_.Count - 1 To My.Settings.MaximumAutoCompleteItems Step -1
                globalAutocompleteStorE_.RemoveAt(counter)
            Next
        End If


        My.Settings.AutoCompleteEnabled = AutoCompleteCheckBox.Checked
        My.Settings.AutoQuotePadding = AutoQuoteCheckBox.Checked
        My.Settings.PasswordMaskingEnabled = MaskPasswordsCheckBox.Checked
        My.Settings.SelectedSwitchSyntaxHighlightingEnabled = SwitchSyntaxHighlightingCheckBox.Checked
        My.Settings.CapturePasswordsForAutoComplete = CaptureAutocompletePasswordsCheckBox.Checked
        My.Settings.DisplayFilesAfterRedirection = OpenRedirFilesCheckBox.Checked


        ' Only a change to this setting switches the refresh below to a full repopulate.
        If My.Settings.DependencySystemEnabled <> DependencySystemCheckBox.Checked Then
            My.Settings.DependencySystemEnabled = DependencySystemCheckBox.Checked
            savePreferences = True
        End If


        If My.Settings.ExecutionHistoryDepth <> Convert.ToInt32(ExecutionHistoryCountBox.Value) Then

            ' The upper bound is the depth minus one, so a depth of 50 gives slots 0 to 49.
            ' Preserve keeps existing entries, and shrinking drops the tail.
            ReDim Preserve globalExecutionHistoryTreE_.Branch(Convert.ToInt32(ExecutionHistoryCountBox.Value) - 1)


            'Strip items from listview if the depth was decreased:
            If Form1.ExecutionHistoryListView.Items.Count > Convert.ToInt32(ExecutionHistoryCountBox.Value) Then
                Form1.ExecutionHistoryListView.BeginUpdate()
                For counter As Integer = Form1.ExecutionHistoryListView.Items.Count - 1 To Convert.ToInt32(ExecutionHistoryCountBox.Value) Step -1
                    Form1.ExecutionHistoryListView.Items.RemoveAt(counter)
                Next
                Form1.ExecutionHistoryListView.EndUpdate()
            ElseIf Convert.ToInt32(ExecutionHistoryCountBox.Value) > My.Settings.ExecutionHistoryDepth Then
                'The user set a depth higher than the originally set value
                ' (new slots were allocated above). All items that were sort of
                ' "hiding" next to the very end of the stack have to be made
                ' accessible (i.e. - empty their MyCommandItemCollections/clear them).
                ' During normal operation things stop shifting once the history path gets
                ' full - meaning that there will be around ten or so possibly non-empty
                ' MyCommandItemCollections hanging out past the end of the stack.

                For counter As Integer = My.Settings.ExecutionHistoryDepth To Convert.ToInt32(ExecutionHistoryCountBox.Value) - 1
                    ReDim globalExecutionHistoryTreE_.Branch(counter).Level(7)
                Next

            End If

            ' Stored only after resizing, because the comparisons above need the old depth.
            My.Settings.ExecutionHistoryDepth = Convert.ToInt32(ExecutionHistoryCountBox.Value)

        End If

        If My.Settings.NavigationHistoryDepth <> Convert.ToInt32(NavigationHistoryCountBox.Value) Then

            'For EVERY change in depth (up or down), the navigation tree gets re-initialized for simplicity.
            globalNavigationHistoryPositioN_ = -1
            globalNavigationHistoryTreE_.Count = 0
            ' Unlike the execution history, the upper bound here is the depth itself, so a depth
            ' of 100 gives slots 0 to 100.
            ReDim Preserve globalNavigationHistoryTreE_.Branch(Convert.ToInt32(NavigationHistoryCountBox.Value))

            If Convert.ToInt32(NavigationHistoryCountBox.Value) > My.Settings.NavigationHistoryDepth Then

                ' Starts one past the old depth because that index was already allocated.
                For counter As Integer = (My.Settings.NavigationHistoryDepth + 1) To Convert.ToInt32(NavigationHistoryCountBox.Value)
                    ReDim globalNavigationHistoryTreE_.Branch(counter).Level(7)
                Next

            End If


            ' Stored only after the loop above, which reads the old depth.
            My.Settings.NavigationHistoryDepth = Convert.ToInt32(NavigationHistoryCountBox.Value)

            UpdateNavigationtionHistoryControls()

        End If


        globalBuildCommandStrinG_ = True


        If savePreferences Then
            If Form1.CommandsListView1.Visible = True Then
                ExposeAndPopulateNextListview(1, 0, True)
            End If
        Else
            ProcessLastCommandsListView(False, False, False, False)
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Takes effect at once; Cancel does not restore the cleared entries.
    ''' </summary>
    Private Sub ClearAutoCompleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearAutoCompleteButton.Click
        globalAutocompleteStorE_.Clear()
        ClearAutoCompleteButton.Enabled = False
        AutoCompleteCapturedLabel.Text = "Captured Entries: 0"
    End Sub

    Private Sub AutoCompleteCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoCompleteCheckBox.CheckedChanged

        CaptureAutocompletePasswordsCheckBox.Enabled = AutoCompleteCheckBox.Checked
        MaxAutoCompleteNumericUpDown.Enabled = AutoCompleteCheckBox.Checked

    End Sub

    Private Sub ClearPersistentCredentialsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

End Class
