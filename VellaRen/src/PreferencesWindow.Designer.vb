<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PreferencesWindow
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PreferencesGeneralTab = New System.Windows.Forms.TabPage
        Me.OpenRedirFilesCheckBox = New System.Windows.Forms.CheckBox
        Me.MaskPasswordsCheckBox = New System.Windows.Forms.CheckBox
        Me.DependencySystemCheckBox = New System.Windows.Forms.CheckBox
        Me.SwitchSyntaxHighlightingCheckBox = New System.Windows.Forms.CheckBox
        Me.AutoQuoteCheckBox = New System.Windows.Forms.CheckBox
        Me.OKButton = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.PreferencesTabControl = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.MaxAutoCompleteNumericUpDown = New System.Windows.Forms.NumericUpDown
        Me.CaptureAutocompletePasswordsCheckBox = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.AutoCompleteCapturedLabel = New System.Windows.Forms.Label
        Me.AutoCompleteCheckBox = New System.Windows.Forms.CheckBox
        Me.ClearAutoCompleteButton = New System.Windows.Forms.Button
        Me.PreferencesHistoriesTab = New System.Windows.Forms.TabPage
        Me.ExecutionHistoryCountBox = New System.Windows.Forms.NumericUpDown
        Me.NavigationHistoryCountBox = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.PreferencesGeneralTab.SuspendLayout()
        Me.PreferencesTabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.MaxAutoCompleteNumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PreferencesHistoriesTab.SuspendLayout()
        CType(Me.ExecutionHistoryCountBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NavigationHistoryCountBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PreferencesGeneralTab
        '
        Me.PreferencesGeneralTab.Controls.Add(Me.OpenRedirFilesCheckBox)
        Me.PreferencesGeneralTab.Controls.Add(Me.MaskPasswordsCheckBox)
        Me.PreferencesGeneralTab.Controls.Add(Me.DependencySystemCheckBox)
        Me.PreferencesGeneralTab.Controls.Add(Me.SwitchSyntaxHighlightingCheckBox)
        Me.PreferencesGeneralTab.Controls.Add(Me.AutoQuoteCheckBox)
        Me.PreferencesGeneralTab.Location = New System.Drawing.Point(4, 22)
        Me.PreferencesGeneralTab.Name = "PreferencesGeneralTab"
        Me.PreferencesGeneralTab.Padding = New System.Windows.Forms.Padding(3)
        Me.PreferencesGeneralTab.Size = New System.Drawing.Size(294, 134)
        Me.PreferencesGeneralTab.TabIndex = 0
        Me.PreferencesGeneralTab.Text = "General"
        Me.PreferencesGeneralTab.UseVisualStyleBackColor = True
        '
        'OpenRedirFilesCheckBox
        '
        Me.OpenRedirFilesCheckBox.AutoSize = True
        Me.OpenRedirFilesCheckBox.Location = New System.Drawing.Point(10, 78)
        Me.OpenRedirFilesCheckBox.Name = "OpenRedirFilesCheckBox"
        Me.OpenRedirFilesCheckBox.Size = New System.Drawing.Size(166, 17)
        Me.OpenRedirFilesCheckBox.TabIndex = 2
        Me.OpenRedirFilesCheckBox.Text = "Display Files After Redirection"
        Me.OpenRedirFilesCheckBox.UseVisualStyleBackColor = True
        '
        'MaskPasswordsCheckBox
        '
        Me.MaskPasswordsCheckBox.AutoSize = True
        Me.MaskPasswordsCheckBox.Location = New System.Drawing.Point(10, 32)
        Me.MaskPasswordsCheckBox.Name = "MaskPasswordsCheckBox"
        Me.MaskPasswordsCheckBox.Size = New System.Drawing.Size(106, 17)
        Me.MaskPasswordsCheckBox.TabIndex = 0
        Me.MaskPasswordsCheckBox.Text = "Mask Passwords"
        Me.MaskPasswordsCheckBox.UseVisualStyleBackColor = True
        '
        'DependencySystemCheckBox
        '
        Me.DependencySystemCheckBox.AutoSize = True
        Me.DependencySystemCheckBox.Location = New System.Drawing.Point(10, 101)
        Me.DependencySystemCheckBox.Name = "DependencySystemCheckBox"
        Me.DependencySystemCheckBox.Size = New System.Drawing.Size(160, 17)
        Me.DependencySystemCheckBox.TabIndex = 0
        Me.DependencySystemCheckBox.Text = "Enable Dependency System"
        Me.DependencySystemCheckBox.UseVisualStyleBackColor = True
        Me.DependencySystemCheckBox.Visible = False
        '
        'SwitchSyntaxHighlightingCheckBox
        '
        Me.SwitchSyntaxHighlightingCheckBox.AutoSize = True
        Me.SwitchSyntaxHighlightingCheckBox.Location = New System.Drawing.Point(10, 55)
        Me.SwitchSyntaxHighlightingCheckBox.Name = "SwitchSyntaxHighlightingCheckBox"
        Me.SwitchSyntaxHighlightingCheckBox.Size = New System.Drawing.Size(191, 17)
        Me.SwitchSyntaxHighlightingCheckBox.TabIndex = 0
        Me.SwitchSyntaxHighlightingCheckBox.Text = "Highlight syntax for selected switch"
        Me.SwitchSyntaxHighlightingCheckBox.UseVisualStyleBackColor = True
        '
        'AutoQuoteCheckBox
        '
        Me.AutoQuoteCheckBox.AutoSize = True
        Me.AutoQuoteCheckBox.Location = New System.Drawing.Point(10, 10)
        Me.AutoQuoteCheckBox.Name = "AutoQuoteCheckBox"
        Me.AutoQuoteCheckBox.Size = New System.Drawing.Size(113, 17)
        Me.AutoQuoteCheckBox.TabIndex = 0
        Me.AutoQuoteCheckBox.Text = "Enable AutoQuote"
        Me.AutoQuoteCheckBox.UseVisualStyleBackColor = True
        '
        'OKButton
        '
        Me.OKButton.Location = New System.Drawing.Point(143, 168)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.Size = New System.Drawing.Size(75, 20)
        Me.OKButton.TabIndex = 1
        Me.OKButton.Text = "OK"
        Me.OKButton.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(224, 168)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 20)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Cancel"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'PreferencesTabControl
        '
        Me.PreferencesTabControl.Controls.Add(Me.PreferencesGeneralTab)
        Me.PreferencesTabControl.Controls.Add(Me.TabPage1)
        Me.PreferencesTabControl.Controls.Add(Me.PreferencesHistoriesTab)
        Me.PreferencesTabControl.Location = New System.Drawing.Point(1, 2)
        Me.PreferencesTabControl.Name = "PreferencesTabControl"
        Me.PreferencesTabControl.SelectedIndex = 0
        Me.PreferencesTabControl.Size = New System.Drawing.Size(302, 160)
        Me.PreferencesTabControl.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.MaxAutoCompleteNumericUpDown)
        Me.TabPage1.Controls.Add(Me.CaptureAutocompletePasswordsCheckBox)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.AutoCompleteCapturedLabel)
        Me.TabPage1.Controls.Add(Me.AutoCompleteCheckBox)
        Me.TabPage1.Controls.Add(Me.ClearAutoCompleteButton)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(294, 134)
        Me.TabPage1.TabIndex = 2
        Me.TabPage1.Text = "AutoComplete"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'MaxAutoCompleteNumericUpDown
        '
        Me.MaxAutoCompleteNumericUpDown.Location = New System.Drawing.Point(108, 70)
        Me.MaxAutoCompleteNumericUpDown.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.MaxAutoCompleteNumericUpDown.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.MaxAutoCompleteNumericUpDown.Name = "MaxAutoCompleteNumericUpDown"
        Me.MaxAutoCompleteNumericUpDown.Size = New System.Drawing.Size(62, 20)
        Me.MaxAutoCompleteNumericUpDown.TabIndex = 2
        Me.MaxAutoCompleteNumericUpDown.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'CaptureAutocompletePasswordsCheckBox
        '
        Me.CaptureAutocompletePasswordsCheckBox.AutoSize = True
        Me.CaptureAutocompletePasswordsCheckBox.Location = New System.Drawing.Point(10, 40)
        Me.CaptureAutocompletePasswordsCheckBox.Name = "CaptureAutocompletePasswordsCheckBox"
        Me.CaptureAutocompletePasswordsCheckBox.Size = New System.Drawing.Size(201, 17)
        Me.CaptureAutocompletePasswordsCheckBox.TabIndex = 0
        Me.CaptureAutocompletePasswordsCheckBox.Text = "Capture Passwords for AutoComplete"
        Me.CaptureAutocompletePasswordsCheckBox.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Maximum items"
        '
        'AutoCompleteCapturedLabel
        '
        Me.AutoCompleteCapturedLabel.AutoSize = True
        Me.AutoCompleteCapturedLabel.Location = New System.Drawing.Point(178, 109)
        Me.AutoCompleteCapturedLabel.Name = "AutoCompleteCapturedLabel"
        Me.AutoCompleteCapturedLabel.Size = New System.Drawing.Size(39, 13)
        Me.AutoCompleteCapturedLabel.TabIndex = 1
        Me.AutoCompleteCapturedLabel.Text = "Label3"
        '
        'AutoCompleteCheckBox
        '
        Me.AutoCompleteCheckBox.AutoSize = True
        Me.AutoCompleteCheckBox.Location = New System.Drawing.Point(10, 14)
        Me.AutoCompleteCheckBox.Name = "AutoCompleteCheckBox"
        Me.AutoCompleteCheckBox.Size = New System.Drawing.Size(128, 17)
        Me.AutoCompleteCheckBox.TabIndex = 0
        Me.AutoCompleteCheckBox.Text = "Enable AutoComplete"
        Me.AutoCompleteCheckBox.UseVisualStyleBackColor = True
        '
        'ClearAutoCompleteButton
        '
        Me.ClearAutoCompleteButton.Location = New System.Drawing.Point(10, 104)
        Me.ClearAutoCompleteButton.Name = "ClearAutoCompleteButton"
        Me.ClearAutoCompleteButton.Size = New System.Drawing.Size(160, 22)
        Me.ClearAutoCompleteButton.TabIndex = 0
        Me.ClearAutoCompleteButton.Text = "Clear all AutoComplete entries"
        Me.ClearAutoCompleteButton.UseVisualStyleBackColor = True
        '
        'PreferencesHistoriesTab
        '
        Me.PreferencesHistoriesTab.Controls.Add(Me.ExecutionHistoryCountBox)
        Me.PreferencesHistoriesTab.Controls.Add(Me.NavigationHistoryCountBox)
        Me.PreferencesHistoriesTab.Controls.Add(Me.Label2)
        Me.PreferencesHistoriesTab.Controls.Add(Me.Label1)
        Me.PreferencesHistoriesTab.Location = New System.Drawing.Point(4, 22)
        Me.PreferencesHistoriesTab.Name = "PreferencesHistoriesTab"
        Me.PreferencesHistoriesTab.Size = New System.Drawing.Size(294, 134)
        Me.PreferencesHistoriesTab.TabIndex = 1
        Me.PreferencesHistoriesTab.Text = "Histories"
        Me.PreferencesHistoriesTab.UseVisualStyleBackColor = True
        '
        'ExecutionHistoryCountBox
        '
        Me.ExecutionHistoryCountBox.Location = New System.Drawing.Point(219, 62)
        Me.ExecutionHistoryCountBox.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.ExecutionHistoryCountBox.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.ExecutionHistoryCountBox.Name = "ExecutionHistoryCountBox"
        Me.ExecutionHistoryCountBox.Size = New System.Drawing.Size(45, 20)
        Me.ExecutionHistoryCountBox.TabIndex = 1
        Me.ExecutionHistoryCountBox.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'NavigationHistoryCountBox
        '
        Me.NavigationHistoryCountBox.Location = New System.Drawing.Point(219, 27)
        Me.NavigationHistoryCountBox.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NavigationHistoryCountBox.Name = "NavigationHistoryCountBox"
        Me.NavigationHistoryCountBox.Size = New System.Drawing.Size(45, 20)
        Me.NavigationHistoryCountBox.TabIndex = 1
        Me.NavigationHistoryCountBox.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(25, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(167, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Execution History depth (10 - 500)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(25, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(171, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Navigation History depth (10 - 100)"
        '
        'PreferencesWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(304, 194)
        Me.ControlBox = False
        Me.Controls.Add(Me.PreferencesTabControl)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.OKButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PreferencesWindow"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Preferences"
        Me.TopMost = True
        Me.PreferencesGeneralTab.ResumeLayout(False)
        Me.PreferencesGeneralTab.PerformLayout()
        Me.PreferencesTabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.MaxAutoCompleteNumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PreferencesHistoriesTab.ResumeLayout(False)
        Me.PreferencesHistoriesTab.PerformLayout()
        CType(Me.ExecutionHistoryCountBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NavigationHistoryCountBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PreferencesGeneralTab As System.Windows.Forms.TabPage
    Friend WithEvents OKButton As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents AutoQuoteCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents PreferencesTabControl As System.Windows.Forms.TabControl
    Friend WithEvents PreferencesHistoriesTab As System.Windows.Forms.TabPage
    Friend WithEvents ExecutionHistoryCountBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents NavigationHistoryCountBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MaskPasswordsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents MaxAutoCompleteNumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents CaptureAutocompletePasswordsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents AutoCompleteCapturedLabel As System.Windows.Forms.Label
    Friend WithEvents AutoCompleteCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ClearAutoCompleteButton As System.Windows.Forms.Button
    Friend WithEvents SwitchSyntaxHighlightingCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents DependencySystemCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents OpenRedirFilesCheckBox As System.Windows.Forms.CheckBox

End Class
