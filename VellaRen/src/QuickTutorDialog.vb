''' <summary>
''' Closes with OK or Cancel from its two buttons, while the check box writes the inverse of its
''' state to My.Settings.QuickTutorEnabled as soon as it toggles. Ticking it sets the setting to
''' False, so the change holds even if the dialog is then cancelled.
''' </summary>
Public Class QuickTutorDialog


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub


    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            My.Settings.QuickTutorEnabled = False
        Else
            My.Settings.QuickTutorEnabled = True
        End If
    End Sub
End Class
