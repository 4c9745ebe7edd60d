<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MultiBrowseDialog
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.MultiBrowseListviewLabel = New System.Windows.Forms.Label()
        Me.SeparatorTextBox = New System.Windows.Forms.TextBox()
        Me.SpaceCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.IncludeDomainCheckBox = New System.Windows.Forms.CheckBox()
        Me.AppendToExistingTextCheckBox = New System.Windows.Forms.CheckBox()
        Me.ObjectSearchTableLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.SearchContainerPanel = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SearchADRadioButton = New System.Windows.Forms.RadioButton()
        Me.SearchThisComputerRadioButton = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ADSearchMiscPanel = New System.Windows.Forms.Panel()
        Me.SearchLocationTextBox = New System.Windows.Forms.TextBox()
        Me.ObjectTypeTextBox = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ObjectSearchTableLayoutPanel.SuspendLayout()
        Me.SearchContainerPanel.SuspendLayout()
        Me.ADSearchMiscPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(559, 235)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(122, 28)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(4, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(52, 22)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(65, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(52, 22)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'ListView1
        '
        Me.ListView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(3, 77)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(678, 123)
        Me.ListView1.Sorting = System.Windows.Forms.SortOrder.Descending
        Me.ListView1.TabIndex = 1
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'MultiBrowseListviewLabel
        '
        Me.MultiBrowseListviewLabel.AutoSize = True
        Me.MultiBrowseListviewLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MultiBrowseListviewLabel.Location = New System.Drawing.Point(1, 3)
        Me.MultiBrowseListviewLabel.Name = "MultiBrowseListviewLabel"
        Me.MultiBrowseListviewLabel.Size = New System.Drawing.Size(128, 13)
        Me.MultiBrowseListviewLabel.TabIndex = 2
        Me.MultiBrowseListviewLabel.Text = "Multi-Selection Separator:"
        '
        'SeparatorTextBox
        '
        Me.SeparatorTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.SeparatorTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SeparatorTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SeparatorTextBox.Location = New System.Drawing.Point(125, -1)
        Me.SeparatorTextBox.MaxLength = 100
        Me.SeparatorTextBox.Name = "SeparatorTextBox"
        Me.SeparatorTextBox.Size = New System.Drawing.Size(15, 21)
        Me.SeparatorTextBox.TabIndex = 3
        Me.SeparatorTextBox.Text = ","
        '
        'SpaceCheckBox
        '
        Me.SpaceCheckBox.AutoSize = True
        Me.SpaceCheckBox.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SpaceCheckBox.Location = New System.Drawing.Point(152, 2)
        Me.SpaceCheckBox.Name = "SpaceCheckBox"
        Me.SpaceCheckBox.Size = New System.Drawing.Size(54, 17)
        Me.SpaceCheckBox.TabIndex = 4
        Me.SpaceCheckBox.Text = "Space"
        Me.SpaceCheckBox.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(140, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(13, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "+"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Panel1, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.ListView1, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.ObjectSearchTableLayoutPanel, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel1, 0, 3)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(1, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 4
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(684, 266)
        Me.TableLayoutPanel2.TabIndex = 6
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.SpaceCheckBox)
        Me.Panel1.Controls.Add(Me.IncludeDomainCheckBox)
        Me.Panel1.Controls.Add(Me.SeparatorTextBox)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.MultiBrowseListviewLabel)
        Me.Panel1.Controls.Add(Me.AppendToExistingTextCheckBox)
        Me.Panel1.Location = New System.Drawing.Point(3, 206)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(678, 23)
        Me.Panel1.TabIndex = 7
        '
        'IncludeDomainCheckBox
        '
        Me.IncludeDomainCheckBox.AutoSize = True
        Me.IncludeDomainCheckBox.Checked = True
        Me.IncludeDomainCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.IncludeDomainCheckBox.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.IncludeDomainCheckBox.Location = New System.Drawing.Point(298, 2)
        Me.IncludeDomainCheckBox.Name = "IncludeDomainCheckBox"
        Me.IncludeDomainCheckBox.Size = New System.Drawing.Size(128, 17)
        Me.IncludeDomainCheckBox.TabIndex = 4
        Me.IncludeDomainCheckBox.Text = "Include Domain Name"
        Me.IncludeDomainCheckBox.UseVisualStyleBackColor = True
        Me.IncludeDomainCheckBox.Visible = False
        '
        'AppendToExistingTextCheckBox
        '
        Me.AppendToExistingTextCheckBox.AutoSize = True
        Me.AppendToExistingTextCheckBox.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.AppendToExistingTextCheckBox.Location = New System.Drawing.Point(222, 2)
        Me.AppendToExistingTextCheckBox.Name = "AppendToExistingTextCheckBox"
        Me.AppendToExistingTextCheckBox.Size = New System.Drawing.Size(60, 17)
        Me.AppendToExistingTextCheckBox.TabIndex = 4
        Me.AppendToExistingTextCheckBox.Text = "Append"
        Me.AppendToExistingTextCheckBox.UseVisualStyleBackColor = True
        '
        'ObjectSearchTableLayoutPanel
        '
        Me.ObjectSearchTableLayoutPanel.ColumnCount = 1
        Me.ObjectSearchTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.ObjectSearchTableLayoutPanel.Controls.Add(Me.SearchContainerPanel, 0, 0)
        Me.ObjectSearchTableLayoutPanel.Controls.Add(Me.ADSearchMiscPanel, 0, 1)
        Me.ObjectSearchTableLayoutPanel.Location = New System.Drawing.Point(3, 3)
        Me.ObjectSearchTableLayoutPanel.Name = "ObjectSearchTableLayoutPanel"
        Me.ObjectSearchTableLayoutPanel.RowCount = 2
        Me.ObjectSearchTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.ObjectSearchTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.ObjectSearchTableLayoutPanel.Size = New System.Drawing.Size(426, 68)
        Me.ObjectSearchTableLayoutPanel.TabIndex = 8
        '
        'SearchContainerPanel
        '
        Me.SearchContainerPanel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SearchContainerPanel.Controls.Add(Me.Button1)
        Me.SearchContainerPanel.Controls.Add(Me.SearchADRadioButton)
        Me.SearchContainerPanel.Controls.Add(Me.SearchThisComputerRadioButton)
        Me.SearchContainerPanel.Controls.Add(Me.Label2)
        Me.SearchContainerPanel.Location = New System.Drawing.Point(3, 3)
        Me.SearchContainerPanel.Name = "SearchContainerPanel"
        Me.SearchContainerPanel.Size = New System.Drawing.Size(419, 24)
        Me.SearchContainerPanel.TabIndex = 2
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(342, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(73, 20)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Find"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'SearchADRadioButton
        '
        Me.SearchADRadioButton.AutoSize = True
        Me.SearchADRadioButton.Location = New System.Drawing.Point(179, 3)
        Me.SearchADRadioButton.Name = "SearchADRadioButton"
        Me.SearchADRadioButton.Size = New System.Drawing.Size(100, 17)
        Me.SearchADRadioButton.TabIndex = 2
        Me.SearchADRadioButton.TabStop = True
        Me.SearchADRadioButton.Text = "Active Directory"
        Me.SearchADRadioButton.UseVisualStyleBackColor = True
        '
        'SearchThisComputerRadioButton
        '
        Me.SearchThisComputerRadioButton.AutoSize = True
        Me.SearchThisComputerRadioButton.Location = New System.Drawing.Point(64, 3)
        Me.SearchThisComputerRadioButton.Name = "SearchThisComputerRadioButton"
        Me.SearchThisComputerRadioButton.Size = New System.Drawing.Size(93, 17)
        Me.SearchThisComputerRadioButton.TabIndex = 2
        Me.SearchThisComputerRadioButton.TabStop = True
        Me.SearchThisComputerRadioButton.Text = "This Computer"
        Me.SearchThisComputerRadioButton.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(5, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Search:"
        '
        'ADSearchMiscPanel
        '
        Me.ADSearchMiscPanel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ADSearchMiscPanel.Controls.Add(Me.SearchLocationTextBox)
        Me.ADSearchMiscPanel.Controls.Add(Me.ObjectTypeTextBox)
        Me.ADSearchMiscPanel.Controls.Add(Me.Label4)
        Me.ADSearchMiscPanel.Controls.Add(Me.Label3)
        Me.ADSearchMiscPanel.Location = New System.Drawing.Point(3, 33)
        Me.ADSearchMiscPanel.Name = "ADSearchMiscPanel"
        Me.ADSearchMiscPanel.Size = New System.Drawing.Size(419, 33)
        Me.ADSearchMiscPanel.TabIndex = 3
        '
        'SearchLocationTextBox
        '
        Me.SearchLocationTextBox.Location = New System.Drawing.Point(253, 5)
        Me.SearchLocationTextBox.MaxLength = 200
        Me.SearchLocationTextBox.Name = "SearchLocationTextBox"
        Me.SearchLocationTextBox.Size = New System.Drawing.Size(159, 20)
        Me.SearchLocationTextBox.TabIndex = 3
        '
        'ObjectTypeTextBox
        '
        Me.ObjectTypeTextBox.Location = New System.Drawing.Point(74, 5)
        Me.ObjectTypeTextBox.MaxLength = 200
        Me.ObjectTypeTextBox.Name = "ObjectTypeTextBox"
        Me.ObjectTypeTextBox.Size = New System.Drawing.Size(114, 20)
        Me.ObjectTypeTextBox.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(204, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Location:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Object Type:"
        '
        'MultiBrowseDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(687, 270)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(800, 600)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(443, 259)
        Me.Name = "MultiBrowseDialog"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ListDialog"
        Me.TopMost = True
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ObjectSearchTableLayoutPanel.ResumeLayout(False)
        Me.SearchContainerPanel.ResumeLayout(False)
        Me.SearchContainerPanel.PerformLayout()
        Me.ADSearchMiscPanel.ResumeLayout(False)
        Me.ADSearchMiscPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents MultiBrowseListviewLabel As System.Windows.Forms.Label
    Friend WithEvents SeparatorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SpaceCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents AppendToExistingTextCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ObjectSearchTableLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents SearchContainerPanel As System.Windows.Forms.Panel
    Friend WithEvents SearchADRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents SearchThisComputerRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ADSearchMiscPanel As System.Windows.Forms.Panel
    Friend WithEvents SearchLocationTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ObjectTypeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents IncludeDomainCheckBox As System.Windows.Forms.CheckBox

End Class
