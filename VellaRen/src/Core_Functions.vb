' Drives a separate cmd.exe console by typing into it. InitializeProcessParameters prepares the
' start settings of the shared procesS_, and ExecuteCMD builds a command line, counts it against
' the evaluation limit and sends it as keystrokes after ProcessTextForSendKeys escapes it.
' ProcessEvaluationDialogs and ProcessEvaluationLimitations block commands and copy controls once
' no executions remain. LoadConfig and SaveConfig move window sizes and options between
' My.Settings and the forms. The remaining routines relaunch the program under other credentials,
' derive a machine number through WMI, run help for a selected command and uncheck options that
' exclude each other, sharing state through module-level globals.
Option Compare Text

Imports System.Management, System.Security
Imports alnerel

Partial Module Core_Functions

    ''' <summary>
    ''' Sets up procesS_ but does not start it: the console is cmd.exe under the Windows directory,
    ''' opened at the root of the system drive with the argument /T:17. The function sets no return
    ''' value, so it returns 0.
    ''' </summary>
    Public Function InitializeProcessParameters() As Short

        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("InitializeProcessParameters", True)

        Dim cmD_ As String = System.Environment.GetEnvironmentVariable("windir")

        procesS_.StartInfo.Arguments = "/T:17"
        ' Shell execution is turned off, so FileName must be the full path to cmd.exe, which the
        ' next lines build from windir.
        procesS_.StartInfo.UseShellExecute = False
        procesS_.StartInfo.WorkingDirectory = System.Environment.GetEnvironmentVariable("systemdrive") & "\"
        procesS_.StartInfo.FileName = cmD_ & "\system32\cmd.exe"
        procesS_.StartInfo.WindowStyle = ProcessWindowStyle.Normal

        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("InitializeProcessParameters", False)
    End Function

    ''' <summary>
    ''' Starts a second copy of this program under the user name and password gathered by the prompt
    ''' window, then shuts this copy down. Any exception from Start, not only a credentials failure,
    ''' shows the invalid-credentials message and leaves this instance running. No return value is
    ''' set, so the result is always False.
    ''' </summary>
    Public Function ProcessSecondaryLogon() As Boolean
        Dim Process_ As New Process

        Process_.StartInfo.Password = New SecureString
        Process_.StartInfo.UserName = globalPromptWindowUseR_
        Process_.StartInfo.Password = globalPromptWindowPassworD_

        ' The program's own file is started again, whatever the current directory.
        Dim appDir As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(Application.ExecutablePath)

        ' Process.Start accepts UserName and Password only when UseShellExecute is False.
        Process_.StartInfo.UseShellExecute = False
        Process_.StartInfo.FileName = appDir.FullName
        Process_.StartInfo.WindowStyle = ProcessWindowStyle.Normal

        Try
            Process_.Start()
            ' Form1 closes and the application exits only after Start returns without an
            ' exception, so a failed logon keeps the current session.
            Form1.Close()
            Application.Exit()
        Catch exP_ As Exception
            MsgBox("The username and/or password provided is invalid. Please try again.", , "Invalid Credentials")
        End Try

    End Function

    ''' <summary>
    ''' Copies saved sizes and options from My.Settings into the tab height table, the multi-browse
    ''' dialog, the search-limit box and the login checkbox. SaveConfig writes these values back,
    ''' and it also saves LastFavouriteCategory, which this routine does not read.
    ''' </summary>
    Public Function LoadConfig() As Boolean

        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("LoadConfig", True)

        MyWindowSizesFor.BuilderTab = My.Settings.FormHeightForBuilderTab
        MyWindowSizesFor.ExecutionHistoryTab = My.Settings.FormHeightForExecHistoryTab
        MyWindowSizesFor.FavoritesTab = My.Settings.FormHeightForFavoritesTab
        MyWindowSizesFor.SearchTab = My.Settings.FormHeightForSearchTab
        MyWindowSizesFor.HelpTab = My.Settings.FormHeightForHelpTab

        MultiBrowseDialog.Width = My.Settings.MultiBrowseDialogWidth
        MultiBrowseDialog.Height = My.Settings.MultiBrowseDialogHeight

        Form1.MaximumDisplayToolStripTextBox.Text = My.Settings.MaximumSearchResultsDisplay

        LoginForm1.AlwaysDisplayCheckbox.Checked = My.Settings.DisplaySecondaryLogon

        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("LoadConfig", False)
    End Function

    ''' <summary>
    ''' Mirror of LoadConfig. The search limit is stored exactly as the text in the tool strip box,
    ''' with no check that it is a number.
    ''' </summary>
    Public Function SaveConfig() As Boolean

        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("SaveConfig", True)

        My.Settings.FormHeightForBuilderTab = MyWindowSizesFor.BuilderTab
        My.Settings.FormHeightForExecHistoryTab = MyWindowSizesFor.ExecutionHistoryTab
        My.Settings.FormHeightForFavoritesTab = MyWindowSizesFor.FavoritesTab
        My.Settings.FormHeightForSearchTab = MyWindowSizesFor.SearchTab
        My.Settings.FormHeightForHelpTab = MyWindowSizesFor.HelpTab

        My.Settings.MultiBrowseDialogWidth = MultiBrowseDialog.Width
        My.Settings.MultiBrowseDialogHeight = MultiBrowseDialog.Height

        My.Settings.MaximumSearchResultsDisplay = Form1.MaximumDisplayToolStripTextBox.Text

        My.Settings.LastFavouriteCategory = Form1.FavouritesCategoryToolStripDropDownButton.Text

        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("SaveConfig", False)
    End Function

    ''' <summary>
    ''' Takes the first Win32_OperatingSystem object and sums the character codes of its
    ''' SerialNumber and of its Manufacturer, each after DeSpace. The product of the two sums goes
    ''' into My.Settings.CXUID. Example: serial "AB" gives 65+66=131 and manufacturer "C" gives 67,
    ''' so the stored value is 8777. The result is kept only in the setting and the function returns
    ''' 0.
    ''' </summary>
    Public Function GenerateCXUID() As Integer
        Dim searchquery_ As New SelectQuery("Win32_OperatingSystem"), searcher_ As ManagementObjectSearcher, manageobject_ As ManagementObject
        Dim computermanufacturer_ As String, computerserial_ As String
        Dim asciivaluecm_, asciivaluecs_, productid_, i As Integer
        Dim serialchar_, manufacturerchar_ As Char
        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("GenerateCXUID", True)
        searcher_ = New ManagementObjectSearcher(searchquery_)
        computerserial_ = "" : computermanufacturer_ = ""
        ' Only the first object returned by the query is used. If there are none, both strings
        ' stay empty, both sums stay 0, and 0 is stored.
        For Each manageobject_ In searcher_.Get()
            computerserial_ = DeSpace(manageobject_("SerialNumber").ToString)
            computermanufacturer_ = DeSpace(manageobject_("Manufacturer").ToString)
            Exit For
        Next
        For Each serialchar_ In computerserial_
            asciivaluecs_ += Asc(serialchar_)
        Next
        For Each manufacturerchar_ In computermanufacturer_
            asciivaluecm_ += Asc(manufacturerchar_)
        Next
        productid_ = asciivaluecs_ * asciivaluecm_ : My.Settings.CXUID = productid_
        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("GenerateCXUID", False)
    End Function

    ''' <summary>
    ''' When no executions remain and the command box has the focus, this disables the four copy
    ''' controls. It has no other effect and returns 0.
    ''' </summary>
    Public Function ProcessEvaluationLimitations() As Integer

        If GetRemainingExecutions() = 0 AndAlso Form1.CommandBox.Focused Then
            Form1.CopyToolStripButton.Enabled = False
            Form1.CopyMenuItem.Enabled = False
            Form1.CopyToolStripMenuItem.Enabled = False
            Form1.CommandBoxCopyToolStripMenuItem.Enabled = False
        End If

        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("ProcessEvaluationLimitations", False)
    End Function

    ''' <summary>
    ''' Shows the evaluation dialog unless skipEvaluationDialoG_ is set, and then offers the unlock
    ''' dialog only if the answer was Yes or the dialog was skipped. On unlock it resets the
    ''' execution labels, shows the copy items and hides the unlock menu. It returns True only when
    ''' unlock succeeded and the commands list is visible, and False otherwise. ExecuteCMD drops the
    ''' pending command on False, so an unlock made while that list is hidden still drops the
    ''' command.
    ''' </summary>
    Public Function ProcessEvaluationDialogs(Optional ByVal skipEvaluationDialoG_ As Boolean = False) As Boolean
        Dim drsult_ As DialogResult = DialogResult.No

        If Not skipEvaluationDialoG_ Then drsult_ = EvaluatonDialog.ShowDialog()

        If drsult_ = DialogResult.Yes Or skipEvaluationDialoG_ Then
            If UnlockCXDialog.ShowDialog() = DialogResult.Yes Then
                Form1.ExecutionsLabel.Text = "Executions:"
                Form1.ExecutionsLabel.ForeColor = Color.Black
                Form1.TotalExecutionsStatus.Text = 0
                Form1.TotalExecutionsStatus.ForeColor = Color.Black
                Form1.CommandBoxCopyToolStripMenuItem.Enabled = True
                Form1.ExecHistoryCopyToolStripButton1.Visible = True
                Form1.CopySelectedToolStripMenuItem.Visible = True
                Form1.UnlockCXMenuItem.Visible = False
                If Form1.CommandsListView1.Visible Then
                    ' The command-set depth and the default item colour are reset before the list
                    ' is refilled from the top level.
                    globalProCommandSetDeptH_ = 0
                    globaldefaultItemForegroundColoR_ = Color.Black
                    ' The override flag is set only for the duration of this one repopulation call
                    ' and cleared at once, so later calls behave normally.
                    globalExposeAndPopulateOverrideBranchToExposeIsAlreadyInListvieW_ = True
                    Call ExposeAndPopulateNextListview(1, 0, True)
                    globalExposeAndPopulateOverrideBranchToExposeIsAlreadyInListvieW_ = False
                    Return True
                Else
                    Exit Function
                End If

            Else
                Exit Function

            End If
        End If

    End Function

    ''' <summary>
    ''' Runs help for the item selected in LastCommandsListView when that item is a help item.
    ''' CurrentlySelectedItemIndex is switched to the help item only while ExecuteHelp(0) runs, then
    ''' put back. PassFocus is called in every case.
    ''' </summary>
    Public Function ProcessHelp() As Integer
        Dim Way_, EN_ As Integer, MyCommandItem_ As MyCommandItem
        If Form1.LastCommandsListView.SelectedItems.Count > 0 Then
            EN_ = Form1.LastCommandsListView.SelectedItems(0).Tag.MyCommandItemIndex
            MyCommandItem_ = globalCurrentMyCommandItemsBrancH_.Item(EN_)
            If MyCommandItem_.IsHelpItem Then
                Way_ = globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex
                globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex = EN_
                Call ExecuteHelp(0)
                globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex = Way_
                ' The user-selection flag stays False while the previous selection is put back, so
                ' code reading it sees the change as not made by the user.
                globalLastCommandsListviewItemSelectedByUseR_ = False
                If Form1.LastCommandsListView.Items.Count > 0 Then
                    ' An index of -1 means nothing was selected before, so the first row is
                    ' selected. Otherwise the row is found through the item's ListviewIndex.
                    If globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex = -1 Then
                        Form1.LastCommandsListView.Items(0).Selected = True
                    Else
                        Form1.LastCommandsListView.Items(globalCurrentMyCommandItemsBrancH_.Item(globalCurrentMyCommandItemsBrancH_.CurrentlySelectedItemIndex).ListviewIndex).Selected = True
                    End If
                End If
                globalLastCommandsListviewItemSelectedByUseR_ = True
            End If
        End If
        Call PassFocus()

    End Function

    ''' <summary>
    ''' Sends one command line to the console. The command is trimmed and may get a pipe to Clip, or
    ''' a &gt; or &gt;&gt; redirection to a quoted file; Clip takes priority, and the redirection is
    ''' added only when redirecT_ is 1 or 2. Nothing is sent when the command is empty, when it is
    ''' refused under evaluation, or when any of the three blocking globals is set. procesS_ must
    ''' already be associated with a started process, because HasExited throws if it is not.
    ''' </summary>
    Public Function ExecuteCMD(ByVal commStR_ As String, Optional ByVal pastE_ As Boolean = False, Optional ByVal captureExecutionHistorY_ As Boolean = True, Optional ByVal cliP_ As Boolean = False, Optional ByVal redirecT_ As Int16 = 0, Optional ByVal redirectFilE_ As String = "", Optional ByVal incrementExecutionCounT_ As Boolean = True, _
                                  Optional ByVal restoreFocusToCXWindoW_ As Boolean = False, Optional ByVal formatSpecialCharacterS_ As Boolean = True) As Integer
        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("ExecuteCMD", True)
        Dim shellcmd1_, windir_ As String, dontRestorePreviousWindowContext_ As Boolean = False
        Dim M As New _WINPLACEMENT
        Dim IOex_ As System.Exception

        commStR_ = Trim(commStR_)

        If cliP_ Then
            commStR_ &= " | Clip"
        ElseIf redirecT_ > 0 Then
            Select Case redirecT_
                Case 1
                    commStR_ &= " > """ & redirectFilE_ & """"
                Case 2
                    commStR_ &= " >> """ & redirectFilE_ & """"
            End Select

        End If

        ''Evaluation handling: only what would count as an execution counts down
        If globalEvaluationSwitcH_ AndAlso incrementExecutionCounT_ AndAlso commStR_.Length > 0 Then
            incrementExecutionCounT_ = False
            ''Last execution
            If GetRemainingExecutions() = 1 Then
                SetRemainingExecutions((GetRemainingExecutions() - 1))
                Form1.TotalExecutionsStatus.Text = GetRemainingExecutions.ToString
                Call ExposeAndPopulateNextListview(1, 0, True)
                EvaluatonDialog.EvaluationDialogLabel1.Text = globalEvaluationExhaustedMessagE_
                Call ProcessEvaluationDialogs()
            ElseIf GetRemainingExecutions() > 0 Then
                SetRemainingExecutions(GetRemainingExecutions() - 1)
                Form1.TotalExecutionsStatus.Text = GetRemainingExecutions.ToString

            Else

                ' With none left, only commands sent while globalProCommandSetDeptH_ is above 0
                ' are checked. If unlock fails, the command is emptied and history capture is
                ' switched off, so nothing is sent.
                If globalProCommandSetDeptH_ > 0 Then
                    EvaluatonDialog.EvaluationDialogLabel1.Text = globalEvaluationExhaustedMessagE_
                    Call ProcessEvaluationLimitations()
                    If Not ProcessEvaluationDialogs() Then
                        commStR_ = ""
                        globalCaptureExecutionHistorY_ = False
                    End If

                End If
            End If
        End If

        ' globalFalseReturnPresS_ is set to True at the end of every call, so it must be cleared
        ' before each later call, or that call sends nothing.
        If commStR_.Length > 0 AndAlso Not globalFalseReturnPresS_ And Not globalNoExecutE_ And Not globalLoginFormEnterKeyDown_ Then
            If Not globalCallFromexExecuteHelP_ And captureExecutionHistorY_ Then Call CaptureExecutionHistory("", 10)
            Call CaptureAutocomplete()
            If incrementExecutionCounT_ Then My.Settings.TotalExecutions += 1 : Form1.TotalExecutionsStatus.Text = My.Settings.TotalExecutions.ToString
            ' If the console has exited, RunPrompt is called and this thread then blocks for up to
            ' 1000 ms before typing.
            If procesS_.HasExited Then
                Call RunPrompt()
                procesS_.WaitForExit(1000)

            End If
            ' The length is taken before escaping. ProcessTextForSendKeys can make the string
            ' longer, but the caret must move only by the number of characters that actually
            ' appear on screen.
            Dim typedLengtH_ As Integer = Len(commStR_)
            If formatSpecialCharacterS_ Then
                commStR_ = ProcessTextForSendKeys(commStR_)
            End If

            Try
                ' The console is restored first if its placement shows showCmd 2, choosing between
                ' ShowWindow 3 and ShowWindow 9 from the placement flags, and is then activated by
                ' process id.
                GetWindowPlacement(procesS_.MainWindowHandle, M)

                If M.showCmd = 2 Then
                    If M.flags = 2 Then
                        ShowWindow(procesS_.MainWindowHandle, 3)
                    Else
                        ShowWindow(procesS_.MainWindowHandle, 9)
                    End If

                End If
                AppActivate(procesS_.Id)

                ' This is reached only if activation did not throw. It is the condition that later
                ' allows the redirected file to be opened.
                dontRestorePreviousWindowContext_ = True

                ' The leading X is typed and then removed: the caret moves left by the command's
                ' length, which puts it just after the X, and Backspace deletes it. The line then
                ' holds only the command, with the caret at its start. Because the text has
                ' already passed through ProcessTextForSendKeys, this case test sees the Caps Lock
                ' inverted text; the caret move uses the length taken before escape braces were added.
                If commStR_.Substring(0, 1).Chars(0) = commStR_.Substring(0, 1).ToLower.Chars(0) Then
                    shellcmd1_ = "{LEFT " & typedLengtH_ & "}"
                    SendKeys.SendWait("X" & commStR_)
                    SendKeys.SendWait(shellcmd1_)
                    SendKeys.SendWait("{BACKSPACE}")
                Else
                    SendKeys.SendWait(commStR_)
                End If



                ' With pastE_ the command is left on the line and the caret moves to its end;
                ' otherwise Enter runs it.
                If Not pastE_ Then SendKeys.SendWait("{ENTER}") Else SendKeys.SendWait("{END}")

                If restoreFocusToCXWindoW_ Then
                    Form1.Activate()
                End If

            Catch IOex_
            End Try

        End If

        ' When a redirection went to a file and the setting is on, the lower-cased, quoted file
        ' name is typed as a further command line. Send does not wait for it to finish.
        If dontRestorePreviousWindowContext_ And My.Settings.DisplayFilesAfterRedirection Then

            If redirecT_ > 0 Then
                windir_ = System.Environment.GetEnvironmentVariable("windir")
                SendKeys.Send(ProcessTextForSendKeys("""" & redirectFilE_.ToLower & """") & "{ENTER}")

            End If
        End If
        ' The Enter-key flag from the login form is cleared on every exit path, whether or not
        ' anything was sent.
        globalLoginFormEnterKeyDown_ = False
        ' A capture switched off for this call ends with it, also when an empty or refused command
        ' reached no capture.
        globalCaptureExecutionHistorY_ = True
        globalFalseReturnPresS_ = True
        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("ExecuteCMD", False)
    End Function

    ''' <summary>
    ''' Escapes the SendKeys special characters + ^ { } % ~ ( ) [ ] by passing each one's position
    ''' to PadCharWithBraces. If Caps Lock is on, it then inverts the case of every letter, so that
    ''' the keystrokes produce the intended case. The result is trimmed.
    ''' </summary>
    Public Function ProcessTextForSendKeys(ByVal texT_ As String) As String
        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("ProcessTextForSendKeys", True)
        Dim cHR_ As Char, ptr_ As Integer, capsatcusoR_ As Integer

        texT_ = Trim(texT_)
        ptr_ = 1

        Do
            cHR_ = Mid(texT_, ptr_, 1)
            If cHR_ = "+" Or cHR_ = "^" Or cHR_ = "{" Or cHR_ = "}" Or cHR_ = "%" Or _
                cHR_ = "~" Or cHR_ = "(" Or cHR_ = ")" Or cHR_ = "[" Or cHR_ = "]" Then
                texT_ = PadCharWithBraces(texT_, ptr_)
                ' Skipping two more positions steps past the characters that padding adds around
                ' the match, so a brace that was just inserted is not escaped again. For example,
                ' "a+b" becomes "a{+}b" and scanning continues at "b".
                ptr_ += 2
            End If

            ptr_ += 1
        Loop While cHR_ <> ""
        Dim finalizeD_ As String

        If My.Computer.Keyboard.CapsLock Then
            ' Position capsatcusoR_ is zero-based for Chars but is passed as capsatcusoR_ + 1.
            ' Characters without case are unchanged, because ToLower leaves them as they are. For
            ' example, "Dir" becomes "dIR".
            For capsatcusoR_ = 0 To texT_.Length - 1
                If Char.IsLower(texT_.Chars(capsatcusoR_)) Then
                    texT_ = ReplaceCharacterAtPositionInString(Char.ToUpper(texT_.Chars(capsatcusoR_)).ToString, capsatcusoR_ + 1, texT_)
                Else
                    texT_ = ReplaceCharacterAtPositionInString(Char.ToLower(texT_.Chars(capsatcusoR_)).ToString, capsatcusoR_ + 1, texT_)
                End If
            Next

            finalizeD_ = Trim(texT_)
        Else
            finalizeD_ = Trim(texT_)
        End If

        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("ProcessTextForSendKeys", False)
        Return finalizeD_
    End Function

    ''' <summary>
    ''' Applies exclusivity for the checked item selected in LastCommandsListView. It returns 1 if
    ''' at least one other item was unchecked and 0 otherwise. An item marked ExclusiveToAll
    ''' unchecks every other checked item except those that are exempt or marked ExclusiveToNone.
    ''' Any other item unchecks only the checked items whose names occur in its ExclusiveList.
    ''' </summary>
    Public Function ProcessCurrentlySelectedLisviewItemExclusivity(ByVal listVieW_ As ListView, ByVal forceEnableDisabledItemWithValuE_ As Boolean, Optional ByVal supplementaryDatA_ As ListviewItemSupplementaryDataStructArray = Nothing) As Integer
        If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("ProcessCurrentlySelectedLisviewItemExclusivity", True)
        Dim myCommandItemListitem_ As MyCommandItem, n_ As Integer, locatioN_ As Integer, namE_ As String, cutdownnamE_ As String, o_ As Integer
        If globalIndexOfCurrentlySelectedItemInListvieW_(MyListviewIndexes.LastCommandsListview) <> -1 Then
            If globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.Items(globalIndexOfCurrentlySelectedItemInListvieW_(MyListviewIndexes.LastCommandsListview)).Tag IsNot Nothing Then
                myCommandItemListitem_ = globalCurrentMyCommandItemsBrancH_.Item(globalListviewArraY_.Item(MyListviewIndexes.LastCommandsListview).Listview_.Items(globalIndexOfCurrentlySelectedItemInListvieW_(MyListviewIndexes.LastCommandsListview)).Tag.MyCommandItemIndex())
                If myCommandItemListitem_.IsCheckedInListview Then
                    If myCommandItemListitem_.ExclusiveToAll And myCommandItemListitem_.IsCheckedInListview Then
                        'exclude everything but allwaysexempt items and ignore exclusivelists if there are none
                        locatioN_ = globalIndexOfCurrentlySelectedItemInListvieW_(MyListviewIndexes.LastCommandsListview)
                        ' Items are compared by Index, so the selected item itself is never
                        ' unchecked. Unchecked items that belong to a shared values group are
                        ' passed to ProcessSharedItems so that their group follows.
                        For n_ = 0 To globalCurrentMyCommandItemsBrancH_.Count - 1
                            If globalCurrentMyCommandItemsBrancH_.Item(n_).Index <> myCommandItemListitem_.Index And _
                                Not globalCurrentMyCommandItemsBrancH_.Item(n_).ExemptFromExclusiveToAll And Not globalCurrentMyCommandItemsBrancH_.Item(n_).ExclusiveToNone And _
                                globalCurrentMyCommandItemsBrancH_.Item(n_).IsCheckedInListview Then

                                globalCurrentMyCommandItemsBrancH_.Item(n_).IsCheckedInListview = False
                                globalCurrentMyCommandItemsBrancH_.Item(n_).IsChecked = False
                                If globalCurrentMyCommandItemsBrancH_.Item(n_).SharedValuesGroupIndex <> 0 Then

                                    Call ProcessSharedItems(globalCurrentMyCommandItemsBrancH_.Item(n_), True)
                                End If
                                ProcessCurrentlySelectedLisviewItemExclusivity = 1
                            End If
                        Next
                    Else

                        namE_ = myCommandItemListitem_.ExclusiveList
                        If Len(namE_) > 0 Then

                            For n_ = 0 To globalCurrentMyCommandItemsBrancH_.Count - 1
                                If globalCurrentMyCommandItemsBrancH_.Item(n_).IsCheckedInListview Then
                                    If Len(globalCurrentMyCommandItemsBrancH_.Item(n_).Switch) > 0 Then
                                        ' it is a switch as Submitting Dir(s) to Cmd string operation, which must be one that is
                                        'standalone and doesnt require a parameter (that is a wildcard)
                                        If Mid(globalCurrentMyCommandItemsBrancH_.Item(n_).Switch, 1, 1) = "-" Then
                                            cutdownnamE_ = globalCurrentMyCommandItemsBrancH_.Item(n_).Switch & "-"
                                        Else
                                            cutdownnamE_ = "-" & globalCurrentMyCommandItemsBrancH_.Item(n_).Switch & "-"
                                        End If
                                    Else
                                        cutdownnamE_ = "-" & globalCurrentMyCommandItemsBrancH_.Item(n_).DisplayName & "-"
                                    End If

                                    namE_ = "-" & namE_
                                    ' InStr uses text comparison, so matching ignores case. Items
                                    ' marked ExclusiveToNone stay checked even when they match.
                                    o_ = InStr(namE_, cutdownnamE_, CompareMethod.Text)
                                    If o_ > 0 And Not globalCurrentMyCommandItemsBrancH_.Item(n_).ExclusiveToNone Then
                                        globalCurrentMyCommandItemsBrancH_.Item(n_).IsCheckedInListview = False
                                        globalCurrentMyCommandItemsBrancH_.Item(n_).IsChecked = False
                                        ProcessCurrentlySelectedLisviewItemExclusivity = 1
                                        If globalCurrentMyCommandItemsBrancH_.Item(n_).SharedValuesGroupIndex > 0 Then
                                            Call ProcessSharedItems(globalCurrentMyCommandItemsBrancH_.Item(n_), True)
                                        End If
                                    End If
                                End If

                            Next
                        End If

                    End If
                End If
            End If
            If globalExecutionTracingEnableD_ Then ProcessExecutionTracing("ProcessCurrentlySelectedLisviewItemExclusivity", False)
        End If
    End Function

End Module
