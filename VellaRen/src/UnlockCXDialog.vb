' Checks a typed unlock key against a hash computed from the CXUID setting, and on a match stores
' the key in the registry and leaves evaluation mode. While globalEvaluationSwitcH_ is set,
' UnlockButton validates the key. After a successful unlock clears it, the same button, relabelled
' "Done", closes the dialog with Yes.
Option Strict On
Option Explicit On
Public Class UnlockCXDialog

    Private Sub Unlock_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnlockButton.Click
        If globalEvaluationSwitcH_ Then
            ' Blank or non-numeric input shows the error without computing the hash.
            If IsNumeric(Trim(UnlockKeyTextBox.Text)) Then
                Dim unlockHash As Integer = General_Functions.GenerateEvaluationUnlockHash(CInt(My.Settings.CXUID))
                If unlockHash = CInt(Trim(UnlockKeyTextBox.Text)) Then
                    KeyErrorLabel.Visible = False
                    UnlockSuccessLabel.Visible = True
                    'save this to the registry
                    My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\VellaRen", "ProductKey", unlockHash.ToString)
                    UnlockButton.Text = "Done"
                    ' Clearing the flag sends the next UnlockButton click to the close branch.
                    globalEvaluationSwitcH_ = False
                    UnlockKeyTextBox.Enabled = False
                    Cancel_Button.Visible = False
                Else
                    UnlockSuccessLabel.Visible = False
                    KeyErrorLabel.Visible = True
                End If
            Else
                UnlockSuccessLabel.Visible = False
                KeyErrorLabel.Visible = True
            End If
        Else
            'return with yes. since the user now has a registration code.
            Me.Close()
            Me.DialogResult = System.Windows.Forms.DialogResult.Yes
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub UnlockKeyTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnlockKeyTextBox.TextChanged
        ' Whitespace alone still enables the button but then fails the numeric check.
        If UnlockKeyTextBox.Text.Length > 0 Then
            UnlockButton.Enabled = True
        Else
            UnlockButton.Enabled = False
        End If
        ' Any edit hides a previous key error.
        KeyErrorLabel.Visible = False
    End Sub

    Private Sub UnlockCXDialog_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' This is the same CXUID value the expected unlock hash is computed from.
        RequestCodeTextBox.Text = My.Settings.CXUID
    End Sub
End Class
