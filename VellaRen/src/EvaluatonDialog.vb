''' <summary>
''' Closes the dialog with a result that its caller reads from ShowDialog: the OK button gives OK
''' and the unlock button gives Yes, so a caller can tell an unlock request apart from a plain
''' acknowledgement.
''' </summary>
Public Class EvaluatonDialog

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub


    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub UnlockCXButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnlockCXButton.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub
End Class
