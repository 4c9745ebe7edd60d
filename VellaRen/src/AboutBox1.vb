''' <summary>
''' The About dialog of the Help menu: the program's title, version, copyright and description
''' from its assembly information.
''' </summary>
Public Class AboutBox1
    Inherits System.Windows.Forms.Form

    Friend WithEvents AboutLabel As New Label With {.Dock = DockStyle.Fill, .Padding = New Padding(12)}
    ''' <summary>
    ''' Its DialogResult of OK ends a modal ShowDialog call with OK when clicked.
    ''' </summary>
    Friend WithEvents OKButton As New Button With {.Text = "OK", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}

    Public Sub New()
        Me.Text = "About " & My.Application.Info.Title
        Me.ClientSize = New Size(360, 160)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = FormStartPosition.CenterParent
        ' Enter presses OKButton, so the dialog closes from the keyboard.
        Me.AcceptButton = OKButton
        ' The Fill label is added before the Bottom button so docking gives the button its strip
        ' first and the label the space above it.
        Me.Controls.Add(AboutLabel)
        Me.Controls.Add(OKButton)
        With My.Application.Info
            AboutLabel.Text = .ProductName & vbCrLf & "Version " & .Version.ToString & vbCrLf & .Copyright & vbCrLf & vbCrLf & .Description
        End With
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub
End Class
