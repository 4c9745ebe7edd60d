''' <summary>
''' Process-wide state that some tests leave changed and others start from: all tests share one
''' Form1, whose command tree keeps each command's options between openings.
''' </summary>
Friend Module TestState

    ''' <summary>The row whose text is name, else the first row whose text ends with name (case ignored).</summary>
    Friend Function FindRow(ByVal list As ListView, ByVal name As String) As ListViewItem
        For Each row As ListViewItem In list.Items
            If String.Equals(row.Text.Trim(), name, StringComparison.OrdinalIgnoreCase) Then Return row
        Next
        For Each row As ListViewItem In list.Items
            If row.Text.Trim().EndsWith(name, StringComparison.OrdinalIgnoreCase) Then Return row
        Next
        Return Nothing
    End Function

    ''' <summary>Clears the options left set on the command shown, as Reset All does.</summary>
    Friend Sub ResetOptions()
        If MainForm.ResetAllButton.Enabled Then MainForm.ResetAllButton.PerformClick()
    End Sub

    ''' <summary>
    ''' As after an ordinary run: the status bar shows the stored remaining count (the tests
    ''' change the stored count directly).
    ''' </summary>
    Friend Sub ReadyToExecute()
        MainForm.TotalExecutionsStatus.Text = VellaRen.Core_Functions.GetRemainingExecutions().ToString()
    End Sub

    ' Runs a modal step while a timer acts on the dialog it opens; the dialog is closed in any case.
    Friend Sub WithDialog(ByVal dialog_ As Form, ByVal onShown_ As Action, ByVal closeButton_ As Button, ByVal step_ As Action)
        Dim timer_ As New Timer With {.Interval = 100}
        Dim done_ As Boolean = False
        AddHandler timer_.Tick, Sub()
                                    If Not dialog_.Visible OrElse done_ Then Return
                                    done_ = True
                                    Try
                                        onShown_()
                                    Finally
                                        closeButton_.PerformClick()
                                    End Try
                                End Sub
        timer_.Start()
        Try
            step_()
        Finally
            timer_.Stop()
            timer_.Dispose()
        End Try
        Assert.True(done_, "the dialog was not shown")
    End Sub

End Module
