<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EvaluatonDialog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EvaluatonDialog))
        Me.OK_Button = New System.Windows.Forms.Button
        Me.EvaluationDialogLabel1 = New System.Windows.Forms.Label
        Me.EvaluationDialogPictureBox = New System.Windows.Forms.PictureBox
        Me.UnlockCXButton = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        CType(Me.EvaluationDialogPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(12, 131)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(168, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "Continue"
        '
        'EvaluationDialogLabel1
        '
        Me.EvaluationDialogLabel1.Location = New System.Drawing.Point(11, 8)
        Me.EvaluationDialogLabel1.Name = "EvaluationDialogLabel1"
        Me.EvaluationDialogLabel1.Size = New System.Drawing.Size(404, 74)
        Me.EvaluationDialogLabel1.TabIndex = 1
        Me.EvaluationDialogLabel1.Text = "Label1"
        '
        'EvaluationDialogPictureBox
        '
        Me.EvaluationDialogPictureBox.Image = CType(resources.GetObject("EvaluationDialogPictureBox.Image"), System.Drawing.Image)
        Me.EvaluationDialogPictureBox.Location = New System.Drawing.Point(0, -16)
        Me.EvaluationDialogPictureBox.Name = "EvaluationDialogPictureBox"
        Me.EvaluationDialogPictureBox.Size = New System.Drawing.Size(437, 48)
        Me.EvaluationDialogPictureBox.TabIndex = 2
        Me.EvaluationDialogPictureBox.TabStop = False
        '
        'UnlockCXButton
        '
        Me.UnlockCXButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnlockCXButton.ForeColor = System.Drawing.Color.Red
        Me.UnlockCXButton.Location = New System.Drawing.Point(249, 131)
        Me.UnlockCXButton.Name = "UnlockCXButton"
        Me.UnlockCXButton.Size = New System.Drawing.Size(168, 23)
        Me.UnlockCXButton.TabIndex = 3
        Me.UnlockCXButton.Text = "Unlock VellaRen"
        Me.UnlockCXButton.UseVisualStyleBackColor = True
        Me.UnlockCXButton.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.EvaluationDialogLabel1)
        Me.Panel1.Location = New System.Drawing.Point(0, 34)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(429, 91)
        Me.Panel1.TabIndex = 4
        '
        'EvaluatonDialog
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(429, 166)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.UnlockCXButton)
        Me.Controls.Add(Me.EvaluationDialogPictureBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EvaluatonDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "EvaluatonDialog"
        CType(Me.EvaluationDialogPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents EvaluationDialogLabel1 As System.Windows.Forms.Label
    Friend WithEvents EvaluationDialogPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents UnlockCXButton As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
