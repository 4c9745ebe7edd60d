Imports VellaRen.My

''' <summary>
''' Preferences, autocomplete, help, quick tutor and about, as the menus and the builder reach them.
''' </summary>
Public Class PreferencesAutoCompleteHelpTests

    ''' <summary>
    ''' Category index handed to ProcessCommandsMenuSelection in OpenDirectoryPath to open the same
    ''' list that the search tests call File/Folder.
    ''' </summary>
    Private Const FileFolder As Integer = 3

    ''' <summary>Opens Edit, Preferences; change runs on the open modal window, which is then closed with OK.</summary>
    Private Sub InPreferences(ByVal change As Action(Of VellaRen.PreferencesWindow), Optional ByVal ok As Boolean = True)
        Dim f = MainForm
        ' The change has to be queued before the click. PerformClick on the menu item does not
        ' return until the modal window closes, so a direct call would run either before the
        ' window exists or after it is gone. BeginInvoke runs it from the modal loop while the
        ' window is open.
        f.BeginInvoke(New MethodInvoker(Sub()
                                            Dim w = MyProject.Forms.PreferencesWindow
                                            change(w)
                                            ' With ok False the window is closed through Button1
                                            ' instead of OK, so ShownPreferences can read the
                                            ' values without confirming them.
                                            If ok Then w.OKButton.PerformClick() Else w.Button1.PerformClick()
                                        End Sub))
        ' Blocks here until the queued lambda has closed the window, so every caller sees the
        ' preferences already applied when this returns.
        f.PreferencesMenuItem.PerformClick()
    End Sub

    Private Sub SetPreferences(ByVal on_ As Boolean, ByVal maxItems As Integer, ByVal navDepth As Integer, ByVal execDepth As Integer)
        InPreferences(Sub(w)
                          w.AutoQuoteCheckBox.Checked = on_
                          w.MaskPasswordsCheckBox.Checked = on_
                          w.SwitchSyntaxHighlightingCheckBox.Checked = on_
                          w.OpenRedirFilesCheckBox.Checked = on_
                          w.AutoCompleteCheckBox.Checked = on_
                          ' This box is set opposite to the others, so on_ False gives True in the
                          ' sixth place of the lines checked below.
                          w.CaptureAutocompletePasswordsCheckBox.Checked = Not on_
                          ' NumericUpDown.Value is Decimal, and a value outside the box's Minimum
                          ' and Maximum throws instead of being clamped.
                          w.MaxAutoCompleteNumericUpDown.Value = maxItems
                          w.NavigationHistoryCountBox.Value = navDepth
                          w.ExecutionHistoryCountBox.Value = execDepth
                      End Sub)
    End Sub

    ''' <summary>The values the window shows when opened, as one line.</summary>
    Private Function ShownPreferences() As String
        Dim shown_ As String = ""
        ' Booleans join as True or False and the Decimal values as whole numbers, giving lines
        ' such as False,False,False,False,False,True,15,30,40.
        InPreferences(Sub(w) shown_ = String.Join(",", w.AutoQuoteCheckBox.Checked, w.MaskPasswordsCheckBox.Checked,
                                                  w.SwitchSyntaxHighlightingCheckBox.Checked, w.OpenRedirFilesCheckBox.Checked,
                                                  w.AutoCompleteCheckBox.Checked, w.CaptureAutocompletePasswordsCheckBox.Checked,
                                                  w.MaxAutoCompleteNumericUpDown.Value, w.NavigationHistoryCountBox.Value,
                                                  w.ExecutionHistoryCountBox.Value), ok:=False)
        Return shown_
    End Function

    ''' <summary>The settings as a new start of the program reads them from the saved file.</summary>
    Private Function SavedPreferences() As String
        ' Save writes Default out first. A new MySettings instance then loads from that file, so
        ' the line shows what a restart reads rather than what Default holds in memory.
        MySettings.Default.Save()
        Dim s = New MySettings()
        Return String.Join(",", s.AutoQuotePadding, s.PasswordMaskingEnabled, s.SelectedSwitchSyntaxHighlightingEnabled,
                           s.DisplayFilesAfterRedirection, s.AutoCompleteEnabled, s.CapturePasswordsForAutoComplete,
                           s.MaximumAutoCompleteItems, s.NavigationHistoryDepth, s.ExecutionHistoryDepth)
    End Function

    ''' <summary>Opens File/Folder, Directory and selects its path option, whose value is typed in MultiInputText.</summary>
    Private Sub OpenDirectoryPath()
        Dim f = MainForm
        ' Search tests leave the tab control at index 3; setting 0 brings the command builder back
        ' in front before the lists are used.
        f.MainTabControl.SelectedIndex = 0
        VellaRen.Core_Functions.ProcessCommandsMenuSelection(FileFolder)
        FindRow(f.CommandsListView1, "Directory").Selected = True
        ' The command tree keeps each command's options between openings. Without the reset,
        ' options set by earlier tests, such as Display file owner, would stay in the command box.
        ResetOptions()
        FindRow(f.LastCommandsListView, "Drive:/path/file name").Selected = True
    End Sub

    <Fact>
    Public Sub PreferencesChosenInTheWindowAreSavedAndShownAgainAtTheNextStart()
        Try
            SetPreferences(False, 15, 30, 40)
            ' The saved and shown lines must match exactly what SetPreferences put in, in the same
            ' order of nine values.
            Assert.Equal("False,False,False,False,False,True,15,30,40", SavedPreferences())
            Assert.Equal("False,False,False,False,False,True,15,30,40", ShownPreferences())
            ' The navigation history is one longer than the depth chosen (30 gives 31), while the
            ' execution history equals its depth (40).
            Assert.Equal(31, VellaRen.Declarations.globalNavigationHistoryTreE_.Branch.Length)
            Assert.Equal(40, VellaRen.Declarations.globalExecutionHistoryTreE_.Branch.Length)

            ' Values set back to their defaults are kept too (Mono saves them as empty values).
            SetPreferences(True, 20, 50, 50)
            ' Checks that values equal to the defaults are saved as well, and not only values that
            ' differ from them.
            Assert.Equal("True,True,True,True,True,False,20,50,50", SavedPreferences())
        Finally
            ' Puts the defaults back whether or not an assert failed, because every later test
            ' shares these settings and the one form.
            SetPreferences(True, 20, 50, 50)
        End Try
    End Sub

    <Fact>
    Public Sub TypedValueIsRememberedInTheSettingAndOfferedWhenItsStartIsTyped()
        Dim f = MainForm
        ' Assert.Same shows that the global store, the setting and the text box's custom source
        ' are one collection, so a value captured into one is offered by all.
        Assert.Same(MySettings.Default.AutoComplete, VellaRen.Declarations.globalAutocompleteStorE_)
        Assert.Same(MySettings.Default.AutoComplete, f.MultiInputText.AutoCompleteCustomSource)

        OpenDirectoryPath()
        f.MultiInputText.Text = "C:\j17 reports"
        ' Selecting another option after typing is what captures the typed path; it lands at index
        ' 0, the front of the store.
        FindRow(f.LastCommandsListView, "Display file owner").Selected = True
        Try
            Assert.Equal("C:\j17 reports", MySettings.Default.AutoComplete(0))

            FindRow(f.LastCommandsListView, "Drive:/path/file name").Selected = True
            ' The form is activated and the text box focused before the prefix is typed; the next
            ' line then expects the list box to be visible.
            f.Activate()
            f.MultiInputText.Focus()
            f.MultiInputText.Text = "C:\j17"
            Assert.True(f.AutocompleteListBox.Visible)
            Assert.Equal("C:\j17 reports", f.AutocompleteListBox.Items(0))

            f.AutocompleteListBox.SelectedIndex = 0
            VellaRen.Autocomplete.ProcessAutoCompleteSelect()
            ' The chosen entry reaches the command box quoted because it holds a space, while
            ' C:\tutor2 further down appears unquoted.
            Assert.Equal("Dir ""C:\j17 reports""", f.CommandBox.Text.Trim())
        Finally
            ' Removes the captured path from the shared setting, so later tests and the saved file
            ' do not carry it.
            MySettings.Default.AutoComplete.Remove("C:\j17 reports")
        End Try
    End Sub

    <Fact>
    Public Sub StoreKeepsAtMostTheMaximumNewestFirst()
        Dim f = MainForm
        Dim store_ = VellaRen.Declarations.globalAutocompleteStorE_
        ' Copies the store before clearing it, so the Finally block can restore the user's
        ' entries.
        Dim kept_(store_.Count - 1) As String
        store_.CopyTo(kept_, 0)
        OpenDirectoryPath()
        Try
            store_.Clear()
            MySettings.Default.MaximumAutoCompleteItems = 10
            ' Eleven captures, limit0 to limit10, against a maximum of 10: the oldest one, limit0,
            ' is dropped and limit10 sits at index 0.
            For i As Integer = 0 To 10
                f.MultiInputText.Text = "C:\limit" & i
                VellaRen.Autocomplete.CaptureAutocomplete()
            Next
            Assert.Equal(10, store_.Count)
            Assert.Equal("C:\limit10", store_(0))
            Assert.DoesNotContain("C:\limit0", store_.Cast(Of String))

            ' A value typed again moves to the front without being stored twice.
            f.MultiInputText.Text = "C:\limit5"
            ' limit5 is already stored, so it moves to index 0 and the count stays 10.
            VellaRen.Autocomplete.CaptureAutocomplete()
            Assert.Equal(10, store_.Count)
            Assert.Equal("C:\limit5", store_(0))

            ' Lowering the maximum in Preferences keeps the newest entries.
            MySettings.Default.MaximumAutoCompleteItems = 20
            ' With the maximum at 20, limit11 to limit14 bring the count to 14, ordered
            ' 14,13,12,11,5,10,9,8,7,6,4,3,2,1.
            For i As Integer = 11 To 14
                f.MultiInputText.Text = "C:\limit" & i
                VellaRen.Autocomplete.CaptureAutocomplete()
            Next
            ' Lowering the maximum to 12 cuts the list from the end: limit2 and limit1 go, and
            ' index 11 holds limit3.
            InPreferences(Sub(w) w.MaxAutoCompleteNumericUpDown.Value = 12)
            Assert.Equal(12, store_.Count)
            Assert.Equal("C:\limit14", store_(0))
            Assert.Equal("C:\limit3", store_(11))
        Finally
            store_.Clear()
            store_.AddRange(kept_)
            ' Sets the maximum back to 20, the value restored as the default elsewhere in these
            ' tests.
            MySettings.Default.MaximumAutoCompleteItems = 20
        End Try
    End Sub

    <Fact>
    Public Sub HelpMenuOpensTheHelpPageShippedBesideTheProgram()
        Dim f = MainForm
        f.HelpSubMenuItem.PerformClick()
        Try
            Assert.True(MyProject.Forms.HelpDialog.Visible)
            ' The dialog opening is checked together with the file it shows, which must be in a
            ' Help folder next to the program.
            Assert.True(IO.File.Exists(IO.Path.Combine(MyProject.Application.Info.DirectoryPath, "Help", "CX Help.htm")))
        Finally
            MyProject.Forms.HelpDialog.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AboutMenuShowsTheProgramsNameAndVersion()
        Dim f = MainForm
        f.AboutMenuItem.PerformClick()
        Dim about_ = MyProject.Forms.AboutBox1
        Try
            Assert.True(about_.Visible)
            With MyProject.Application.Info
                ' The label begins with the product name, a CRLF, then "Version " and the full
                ' version string.
                Assert.StartsWith(.ProductName & vbCrLf & "Version " & .Version.ToString, about_.AboutLabel.Text)
            End With
        Finally
            about_.OKButton.PerformClick()
        End Try
        ' OK only hides the box, so the same form instance is checked for being no longer visible.
        Assert.False(about_.Visible)
    End Sub

    <Fact>
    Public Sub QuickTutorPageIsShownOnceWhenTheBuilderReachesIt()
        Dim f = MainForm
        ' MainForm turns the tutor off at start, so it is turned on here and off again in Finally.
        MySettings.Default.QuickTutorEnabled = True
        Try
            OpenDirectoryPath()
            Dim tutor_ = MyProject.Forms.QuickTutorDialog
            ' Reaching the path option in OpenDirectoryPath is enough to open the tutor page.
            Assert.True(tutor_.Visible)
            tutor_.OK_Button.PerformClick()
            Assert.False(tutor_.Visible)
            f.MultiInputText.Text = "C:\tutor"
            VellaRen.Core_Functions.ProcessLastCommandsListView(False, False, False, False)
            ' Closes any tutor page the command box change opened, so the second pass starts with
            ' none showing.
            MyProject.Forms.QuickTutorDialog.Close()

            ' The same lists and command box changes again: no page comes back.
            OpenDirectoryPath()
            f.MultiInputText.Text = "C:\tutor2"
            VellaRen.Core_Functions.ProcessLastCommandsListView(False, False, False, False)
            Assert.Equal("Dir C:\tutor2", f.CommandBox.Text.Trim())
            ' The second run through the same lists and command box changes must show no page
            ' again.
            Assert.False(MyProject.Forms.QuickTutorDialog.Visible)
        Finally
            MySettings.Default.QuickTutorEnabled = False
            MyProject.Forms.QuickTutorDialog.Close()
        End Try
    End Sub

    <Fact>
    Public Sub DoNotShowBoxTurnsTheTutorPagesOff()
        MySettings.Default.QuickTutorEnabled = True
        Try
            ' Opens a tutor page directly, without the builder.
            VellaRen.Interface_Functions.DisplayQuickTutor(1)
            Dim tutor_ = MyProject.Forms.QuickTutorDialog
            Assert.True(tutor_.Visible)
            tutor_.CheckBox1.Checked = True
            tutor_.OK_Button.PerformClick()
            ' Checking CheckBox1 before OK turns the setting off, so reaching the builder
            ' afterwards opens no page.
            Assert.False(MySettings.Default.QuickTutorEnabled)

            OpenDirectoryPath()
            Assert.False(MyProject.Forms.QuickTutorDialog.Visible)
        Finally
            MySettings.Default.QuickTutorEnabled = False
            MyProject.Forms.QuickTutorDialog.Close()
        End Try
    End Sub

End Class
