''' <summary>
''' Evaluation mode: the start decides evaluation mode, executions count down, at 0 a pro command is
''' refused with the evaluation dialog, and the unlock dialog refuses keys that do not match.
''' The tests run in evaluation mode (Mono's registry under MONO_REGISTRY_PATH holds no
''' ProductKey) and put back the stored count.
''' </summary>
Public Class EvaluationModeTests

    ''' <summary>
    ''' Reads the dialog through My.Forms on every access, so the tests reach the default instance,
    ''' and a new one is made if the old one was disposed.
    ''' </summary>
    Private Shared ReadOnly Property EvaluatonDialog As VellaRen.EvaluatonDialog
        Get
            Return VellaRen.My.MyProject.Forms.EvaluatonDialog
        End Get
    End Property

    ''' <summary>
    ''' Same pattern as EvaluatonDialog: the default My.Forms instance of the unlock dialog, read
    ''' anew on each access.
    ''' </summary>
    Private Shared ReadOnly Property UnlockCXDialog As VellaRen.UnlockCXDialog
        Get
            Return VellaRen.My.MyProject.Forms.UnlockCXDialog
        End Get
    End Property

    ' Chooses a category by its tree index through its menu item, a row in each command list in
    ' turn, and checks an option in the last list.
    Private Shared Sub ChooseCommand(ByVal form_ As Form1, ByVal tree_ As Integer, ByVal rows_() As String, ByVal option_ As String)
        ' Category items are matched on their Tag converted with CInt, not on their text, and
        ' every item whose Tag equals tree_ is clicked, since the loop does not stop at the first
        ' match.
        For Each item_ As ToolStripItem In form_.CommnadCategoryToolStripDropDownButton.DropDownItems
            If CInt(item_.Tag) = tree_ Then item_.PerformClick()
        Next
        ' rows_(0) goes to list 1, rows_(1) to list 2 and so on, so globalListviewArraY_ is
        ' indexed from 1 here, and the lists are visited in order.
        For list_ As Integer = 1 To rows_.Length
            For Each row_ As ListViewItem In globalListviewArraY_.Item(list_).Listview_.Items
                If row_.Text = rows_(list_ - 1) Then row_.Selected = True
            Next
        Next
        ' On the last list the option is checked rather than selected.
        For Each row_ As ListViewItem In form_.LastCommandsListView.Items
            If row_.Text = option_ Then row_.Checked = True
        Next
        ' Lets the queued selection and check events run before the caller reads CommandBox.
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub EvaluationModeCountsEachExecutionDown()
        Dim form_ = MainForm
        ' The stored count is saved first so that Finally can put it back even when an assertion
        ' fails.
        Dim saved_ As Integer = GetRemainingExecutions()
        Try
            Assert.True(globalEvaluationSwitcH_)
            Assert.Equal("Remaining Executions:", form_.ExecutionsLabel.Text)
            Assert.True(form_.UnlockCXMenuItem.Visible)
            ' Starting from 5, two executions should leave 4 and then 3.
            SetRemainingExecutions(5)
            ChooseCommand(form_, 2, {"Defrag"}, "<- Perform analysis on the specified volumes")
            Assert.Equal("Defrag /A", form_.CommandBox.Text.Trim())
            form_.ExecuteCommandButton.PerformButtonClick()
            ' Each Execute lowers the shown count by one: 5 becomes 4.
            Assert.Equal("4", form_.TotalExecutionsStatus.Text)
            form_.ExecuteCommandButton.PerformButtonClick()
            Assert.Equal("3", form_.TotalExecutionsStatus.Text)
            ' The stored count agrees with the label after two runs: 5 - 2 = 3.
            Assert.Equal(3, GetRemainingExecutions())
            ' The newest run sits at index 0 of the history.
            Assert.Equal("Defrag /A", form_.ExecutionHistoryListView.Items(0).Text.Trim())
        Finally
            SetRemainingExecutions(saved_)
            ReadyToExecute()
        End Try
    End Sub

    <Fact>
    Public Sub AtZeroAProCommandIsGreyedAndRefusedWithTheEvaluationDialog()
        Dim form_ = MainForm
        Dim saved_ As Integer = GetRemainingExecutions()
        Dim message_ As String = ""
        Try
            ' At zero executions left, the pro command built next must be refused.
            SetRemainingExecutions(0)
            ChooseCommand(form_, 2, {"DFS command", "View"}, "<- Display All Servers (full)")
            Assert.Equal("Dfscmd /view /full", form_.CommandBox.Text.Trim())
            ' The top-level DFS utility row is drawn in the disabled colour while no executions
            ' are left.
            Assert.Equal(globalProCommandDisabledForegroundColoR_, form_.CommandsListView1.FindItemWithText("DFS utility").ForeColor)
            ' The number of history rows is taken before the refused attempt, to show the refusal
            ' adds none.
            Dim rows_ As Integer = form_.ExecutionHistoryListView.Items.Count
            ' The label is read inside the first action while the dialog is open; OK closes it,
            ' and the last action is what opens it.
            WithDialog(EvaluatonDialog, Sub() message_ = EvaluatonDialog.EvaluationDialogLabel1.Text, EvaluatonDialog.OK_Button,
                       Sub() form_.ExecuteCommandButton.PerformButtonClick())
            Assert.Equal(globalEvaluationExhaustedMessagE_, message_)
            Assert.Equal(rows_, form_.ExecutionHistoryListView.Items.Count)
            ' A command that is not refused is still recorded after the refusal.
            ChooseCommand(form_, 2, {"Defrag"}, "<- Perform retrim")
            form_.ExecuteCommandButton.PerformButtonClick()
            Assert.Equal(rows_ + 1, form_.ExecutionHistoryListView.Items.Count)
            ' The retrim option appears as /L in the newest history row.
            Assert.Contains("/L", form_.ExecutionHistoryListView.Items(0).Text)
        Finally
            SetRemainingExecutions(saved_)
            ReadyToExecute()
            ' These globals are set back so later tests start with depth 0 and black item text.
            globalProCommandSetDeptH_ = 0
            globaldefaultItemForegroundColoR_ = Color.Black
        End Try
    End Sub

    <Fact>
    Public Sub UnlockDialogRefusesAWrongAndANonNumericKey()
        Dim form_ = MainForm
        Dim refused_ As New List(Of String)
        ' A key counts as refused only when the error label shows and the success label does not.
        Dim tryKey_ = Sub(key_ As String)
                          UnlockCXDialog.UnlockKeyTextBox.Text = key_
                          UnlockCXDialog.UnlockButton.PerformClick()
                          If UnlockCXDialog.KeyErrorLabel.Visible AndAlso Not UnlockCXDialog.UnlockSuccessLabel.Visible Then refused_.Add(key_)
                      End Sub
        ' Both keys are tried in one opening of the dialog, which Cancel then closes.
        WithDialog(UnlockCXDialog, Sub()
                                       tryKey_("12345")
                                       tryKey_("abc-key")
                                   End Sub, UnlockCXDialog.Cancel_Button, Sub() form_.UnlockCXMenuItem.PerformClick())
        Assert.Equal({"12345", "abc-key"}, refused_)
        Assert.True(globalEvaluationSwitcH_)
        Assert.Equal("Remaining Executions:", form_.ExecutionsLabel.Text)
        ' Registry.GetValue gives Nothing when the value or key is absent, so no ProductKey was
        ' written.
        Assert.Null(Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\VellaRen", "ProductKey", Nothing))
    End Sub

End Class
