''' <summary>
''' A dialog that closes with an OK result from its OK button or from a double-click on a selected
''' list item, and with a Cancel result from its Cancel button. Resizing the form resizes the list
''' with it, and a radio button shows or hides a panel.
''' </summary>
Public Class MultiBrowseDialog

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub MultiBrowseDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Private Sub MultiBrowseDialog_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Fixed offsets keep the list a set margin smaller than the form; a 400 by 300 form gives
        ' a 383 by 231 list.
        ListView1.Width = Me.Width - 17
        ListView1.Height = Me.Height - 69
    End Sub


    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        ' A double-click with nothing selected is ignored, so closing this way always leaves at
        ' least one item selected.
        If ListView1.SelectedItems.Count > 0 Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub SearchADRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchADRadioButton.CheckedChanged
        ' Visibility follows the checked state both ways, so unchecking the radio button hides the
        ' panel again.
        ADSearchMiscPanel.Visible = SearchADRadioButton.Checked
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

    End Sub
End Class
