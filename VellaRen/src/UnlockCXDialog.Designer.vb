<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UnlockCXDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UnlockCXDialog))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.UnlockButton = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.EvaluationDialogPictureBox = New System.Windows.Forms.PictureBox
        Me.EvaluationDialogLabel1 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.UnlockSuccessLabel = New System.Windows.Forms.Label
        Me.UnlockKeyTextBox = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.RequestCodeTextBox = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.KeyErrorLabel = New System.Windows.Forms.Label
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.EvaluationDialogPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 74.53271!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.46729!))
        Me.TableLayoutPanel1.Controls.Add(Me.UnlockButton, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(-1, 207)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(428, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'UnlockButton
        '
        Me.UnlockButton.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.UnlockButton.Enabled = False
        Me.UnlockButton.Location = New System.Drawing.Point(3, 3)
        Me.UnlockButton.Name = "UnlockButton"
        Me.UnlockButton.Size = New System.Drawing.Size(88, 23)
        Me.UnlockButton.TabIndex = 0
        Me.UnlockButton.Text = "Unlock"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(345, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(80, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'EvaluationDialogPictureBox
        '
        Me.EvaluationDialogPictureBox.Image = CType(resources.GetObject("EvaluationDialogPictureBox.Image"), System.Drawing.Image)
        Me.EvaluationDialogPictureBox.Location = New System.Drawing.Point(-1, -15)
        Me.EvaluationDialogPictureBox.Name = "EvaluationDialogPictureBox"
        Me.EvaluationDialogPictureBox.Size = New System.Drawing.Size(437, 48)
        Me.EvaluationDialogPictureBox.TabIndex = 5
        Me.EvaluationDialogPictureBox.TabStop = False
        '
        'EvaluationDialogLabel1
        '
        Me.EvaluationDialogLabel1.AutoSize = True
        Me.EvaluationDialogLabel1.Location = New System.Drawing.Point(3, 100)
        Me.EvaluationDialogLabel1.Name = "EvaluationDialogLabel1"
        Me.EvaluationDialogLabel1.Size = New System.Drawing.Size(78, 13)
        Me.EvaluationDialogLabel1.TabIndex = 1
        Me.EvaluationDialogLabel1.Text = "Request Code:"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.KeyErrorLabel)
        Me.Panel1.Controls.Add(Me.UnlockSuccessLabel)
        Me.Panel1.Controls.Add(Me.UnlockKeyTextBox)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.EvaluationDialogLabel1)
        Me.Panel1.Controls.Add(Me.RequestCodeTextBox)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Location = New System.Drawing.Point(-1, 35)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(428, 169)
        Me.Panel1.TabIndex = 6
        '
        'UnlockSuccessLabel
        '
        Me.UnlockSuccessLabel.AutoSize = True
        Me.UnlockSuccessLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnlockSuccessLabel.ForeColor = System.Drawing.Color.Green
        Me.UnlockSuccessLabel.Location = New System.Drawing.Point(109, 147)
        Me.UnlockSuccessLabel.Name = "UnlockSuccessLabel"
        Me.UnlockSuccessLabel.Size = New System.Drawing.Size(156, 13)
        Me.UnlockSuccessLabel.TabIndex = 11
        Me.UnlockSuccessLabel.Text = "Unlocking was Successful"
        Me.UnlockSuccessLabel.Visible = False
        '
        'UnlockKeyTextBox
        '
        Me.UnlockKeyTextBox.Location = New System.Drawing.Point(112, 119)
        Me.UnlockKeyTextBox.Name = "UnlockKeyTextBox"
        Me.UnlockKeyTextBox.Size = New System.Drawing.Size(191, 20)
        Me.UnlockKeyTextBox.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 122)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Unlocking Key:"
        '
        'RequestCodeTextBox
        '
        Me.RequestCodeTextBox.Location = New System.Drawing.Point(112, 97)
        Me.RequestCodeTextBox.Name = "RequestCodeTextBox"
        Me.RequestCodeTextBox.ReadOnly = True
        Me.RequestCodeTextBox.Size = New System.Drawing.Size(191, 20)
        Me.RequestCodeTextBox.TabIndex = 8
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(3, 3)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(418, 88)
        Me.TextBox1.TabIndex = 7
        Me.TextBox1.Text = resources.GetString("TextBox1.Text")
        '
        'KeyErrorLabel
        '
        Me.KeyErrorLabel.AutoSize = True
        Me.KeyErrorLabel.ForeColor = System.Drawing.Color.Red
        Me.KeyErrorLabel.Location = New System.Drawing.Point(109, 142)
        Me.KeyErrorLabel.Name = "KeyErrorLabel"
        Me.KeyErrorLabel.Size = New System.Drawing.Size(259, 13)
        Me.KeyErrorLabel.TabIndex = 12
        Me.KeyErrorLabel.Text = "The Unlocking Key is Invalid. Please confirm the Key."
        Me.KeyErrorLabel.Visible = False
        '
        'UnlockCXDialog
        '
        Me.AcceptButton = Me.UnlockButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(428, 237)
        Me.ControlBox = False
        Me.Controls.Add(Me.EvaluationDialogPictureBox)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "UnlockCXDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Unlock VellaRen"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.EvaluationDialogPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents UnlockButton As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents EvaluationDialogPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents EvaluationDialogLabel1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents UnlockKeyTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RequestCodeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents UnlockSuccessLabel As System.Windows.Forms.Label
    Friend WithEvents KeyErrorLabel As System.Windows.Forms.Label
End Class
