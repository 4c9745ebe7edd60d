Partial Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub


    Friend WithEvents PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents InterfaceTableLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents CommnadCategoryToolStripDropDownButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ExecuteAndOutputOneScreenAtATimeMoreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents ExecutionTracingTimer As System.Windows.Forms.Timer
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MainTabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents SearchListView As System.Windows.Forms.ListView
    Friend WithEvents FileAndFolderMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents ExecuteCommandButton As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ExecuteAndRedirectToFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewOverwriteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AppendToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExecuteAndRedirectToClipboardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToCommandPromptWithoutExecutingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Dummy As System.Windows.Forms.CheckBox
    Friend WithEvents DummyGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents BuilderTabToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents BackNavigationButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents BackListButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ForwardListButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ForwardNavigationButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ResetAllButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents CutToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents CopyToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PasteToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ClearOutputScreenButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StopExecutionButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents BackForwardNavigationListBox As System.Windows.Forms.ListBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents CurrentUserStatusBox As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents UserLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ExecutionsLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TotalExecutionsStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents CapslockStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents NumlockToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents CopySelectedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InterfaceBottomStatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents HistoryContextMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ClearHistoryWindowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExecutionHistoryListView As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
End Class
