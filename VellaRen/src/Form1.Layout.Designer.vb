Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Dummy"}, -1, System.Drawing.Color.DimGray, System.Drawing.Color.White, Nothing)
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Netstat"}, -1, System.Drawing.Color.White, System.Drawing.Color.Blue, Nothing)
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Ping"}, -1, System.Drawing.Color.Empty, System.Drawing.Color.White, Nothing)
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"DHCP"}, -1, System.Drawing.Color.DimGray, System.Drawing.Color.White, Nothing)
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Interface"}, -1, System.Drawing.Color.DimGray, System.Drawing.Color.White, Nothing)
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"RemoteAccess"}, -1, System.Drawing.Color.White, System.Drawing.Color.DarkGray, Nothing)
        Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Routing"}, -1, System.Drawing.Color.White, System.Drawing.Color.DarkGray, Nothing)
        Dim ListViewItem9 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Dummy")
        Dim ListViewItem10 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"< 1 >      For best and quick results, restrict your keywords to three words or less. "}, -1, System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer)), System.Drawing.Color.Empty, Nothing)
        Dim ListViewItem11 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"< 2 >      Select keywords based on the task you want to carry out. Examples: ""add user account"", ""list domain controllers"", ""show network statistics"""}, -1, System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer)), System.Drawing.Color.Empty, Nothing)
        Dim ListViewItem12 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"< 3 >      Narrowing the search category will also improve performance."}, -1, System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer)), System.Drawing.Color.Empty, Nothing)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.CommandBox = New System.Windows.Forms.RichTextBox
        Me.CommandBoxContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CommandBoxCopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InterfaceTableLayoutPanel = New System.Windows.Forms.TableLayoutPanel
        Me.MainTabControl = New System.Windows.Forms.TabControl
        Me.BuilderTabPage = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.BuilderTabToolStrip = New System.Windows.Forms.ToolStrip
        Me.CommnadCategoryToolStripDropDownButton = New System.Windows.Forms.ToolStripDropDownButton
        Me.BackNavigationButton = New System.Windows.Forms.ToolStripButton
        Me.BackListButton = New System.Windows.Forms.ToolStripButton
        Me.ForwardListButton = New System.Windows.Forms.ToolStripButton
        Me.ForwardNavigationButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ExecuteCommandButton = New System.Windows.Forms.ToolStripSplitButton
        Me.ExecuteAndOutputOneScreenAtATimeMoreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExecuteAndRedirectToFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewOverwriteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AppendToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExecuteAndRedirectToClipboardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PasteToCommandPromptWithoutExecutingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ResetAllButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.CutToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.CopyToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.PasteToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.AddToFavouritesToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ClearOutputScreenButton = New System.Windows.Forms.ToolStripButton
        Me.StopExecutionButton = New System.Windows.Forms.ToolStripButton
        Me.ListviewsPanel = New System.Windows.Forms.Panel
        Me.CommandsListView1GroupBox = New System.Windows.Forms.GroupBox
        Me.CommandsListView1 = New System.Windows.Forms.ListView
        Me.CommandsListView2GroupBox = New System.Windows.Forms.GroupBox
        Me.CommandsListView2 = New System.Windows.Forms.ListView
        Me.CommandsListView6GroupBox = New System.Windows.Forms.GroupBox
        Me.CommandsListView6 = New System.Windows.Forms.ListView
        Me.CommandsListView5GroupBox = New System.Windows.Forms.GroupBox
        Me.CommandsListView5 = New System.Windows.Forms.ListView
        Me.CommandsListView3GroupBox = New System.Windows.Forms.GroupBox
        Me.CommandsListView3 = New System.Windows.Forms.ListView
        Me.LastCommandsListViewGroupBox = New System.Windows.Forms.GroupBox
        Me.LastCommandsListView = New System.Windows.Forms.ListView
        Me.LastListviewContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ClearSelected = New System.Windows.Forms.ToolStripMenuItem
        Me.AutomaticQuoteMarksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ClearAllCheckboxesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MultiInputTextGroupBox = New System.Windows.Forms.GroupBox
        Me.MultiInputText = New System.Windows.Forms.TextBox
        Me.MultiInputTextContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ClearToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BrowseButton = New System.Windows.Forms.Button
        Me.ComboBox1GroupBox = New System.Windows.Forms.GroupBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.InputCheckGroupBox = New System.Windows.Forms.GroupBox
        Me.InputCheckBox = New System.Windows.Forms.CheckBox
        Me.CommandsListView4GroupBox = New System.Windows.Forms.GroupBox
        Me.CommandsListView4 = New System.Windows.Forms.ListView
        Me.BG = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.DummyGroupBox = New System.Windows.Forms.GroupBox
        Me.Dummy = New System.Windows.Forms.CheckBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.ExecutionHistoryListView = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.HistoryContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopySelectedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ClearHistoryWindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ExecHistoryExecuteToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ExecHistoryShowCmdToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ExecHistoryCopyToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ExecHistoryClearToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ExecutionHistoryCommandTextBox = New System.Windows.Forms.RichTextBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.FavouritesToolStrip = New System.Windows.Forms.ToolStrip
        Me.FavouritesCategoryToolStripDropDownButton = New System.Windows.Forms.ToolStripDropDownButton
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.ExecuteFavouriteToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.AddFavouriteToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.EditFavouriteToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.DeleteFavouriteToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.ClearFavouritesToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.FavouritesListView = New System.Windows.Forms.ListView
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.SearchListView = New System.Windows.Forms.ListView
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.SearchListviewContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ShowCommandToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SearchTabToolStrip = New System.Windows.Forms.ToolStrip
        Me.SearchCategoryToolStripDropDownButton = New System.Windows.Forms.ToolStripDropDownButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.SearchToolStripTextBox = New System.Windows.Forms.ToolStripTextBox
        Me.SearchToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ShowCommandToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.MaximumDisplayToolStripTextBox = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.CancelSearchToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.SearchResultToolStripLabel = New System.Windows.Forms.ToolStripLabel
        Me.SearchToolStripGif = New System.Windows.Forms.ToolStripLabel
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.AutocompleteListBox = New System.Windows.Forms.ListBox
        Me.ExecutionTracingTextBox2 = New System.Windows.Forms.TextBox
        Me.BackForwardNavigationListBox = New System.Windows.Forms.ListBox
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.BufferTextBox1 = New System.Windows.Forms.TextBox
        Me.InterfaceBottomStatusStrip = New System.Windows.Forms.StatusStrip
        Me.UserLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.CurrentUserStatusBox = New System.Windows.Forms.ToolStripStatusLabel
        Me.ExecutionsLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.TotalExecutionsStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.CapslockStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.NumlockToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.ExecuteScriptMenuItem = New System.Windows.Forms.MenuItem
        Me.RunAsMenuItem = New System.Windows.Forms.MenuItem
        Me.ExitMenuItem = New System.Windows.Forms.MenuItem
        Me.FileMenuItem = New System.Windows.Forms.MenuItem
        Me.CutMenuItem = New System.Windows.Forms.MenuItem
        Me.CopyMenuItem = New System.Windows.Forms.MenuItem
        Me.PasteMenuItem = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.PreferencesMenuItem = New System.Windows.Forms.MenuItem
        Me.EditMenuItem = New System.Windows.Forms.MenuItem
        Me.DSMenu = New System.Windows.Forms.MenuItem
        Me.DiskDataMenuItem = New System.Windows.Forms.MenuItem
        Me.InternetMenuItem = New System.Windows.Forms.MenuItem
        Me.NetworkMenuItem = New System.Windows.Forms.MenuItem
        Me.ProcessServiceMenuItem = New System.Windows.Forms.MenuItem
        Me.SecurityMenuItem = New System.Windows.Forms.MenuItem
        Me.SystemMenuItem = New System.Windows.Forms.MenuItem
        Me.CommandsMenuItem = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.FileAndFolderMenuItem = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.AboutMenuItem = New System.Windows.Forms.MenuItem
        Me.HelpSubMenuItem = New System.Windows.Forms.MenuItem
        Me.UpdateSubMenuItem = New System.Windows.Forms.MenuItem
        Me.HomepageSubMenuItem = New System.Windows.Forms.MenuItem
        Me.SupportSubMenuItem = New System.Windows.Forms.MenuItem
        Me.HelpMenuItem = New System.Windows.Forms.MenuItem
        Me.UnlockCXMenuItem = New System.Windows.Forms.MenuItem
        Me.MainMenu = New System.Windows.Forms.MainMenu(Me.components)
        Me.ExecutionTracingTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox = New System.Windows.Forms.PictureBox
        Me.DictionaryBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SearchDictDataSet = New VellaRen.SearchDictDataSet
        Me.DictionaryTableAdapter = New VellaRen.SearchDictDataSetTableAdapters.DictionaryTableAdapter
        Me.CommandBoxContextMenu.SuspendLayout()
        Me.InterfaceTableLayoutPanel.SuspendLayout()
        Me.MainTabControl.SuspendLayout()
        Me.BuilderTabPage.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.BuilderTabToolStrip.SuspendLayout()
        Me.ListviewsPanel.SuspendLayout()
        Me.CommandsListView1GroupBox.SuspendLayout()
        Me.CommandsListView2GroupBox.SuspendLayout()
        Me.CommandsListView6GroupBox.SuspendLayout()
        Me.CommandsListView5GroupBox.SuspendLayout()
        Me.CommandsListView3GroupBox.SuspendLayout()
        Me.LastCommandsListViewGroupBox.SuspendLayout()
        Me.LastListviewContextMenuStrip.SuspendLayout()
        Me.MultiInputTextGroupBox.SuspendLayout()
        Me.MultiInputTextContextMenuStrip.SuspendLayout()
        Me.ComboBox1GroupBox.SuspendLayout()
        Me.InputCheckGroupBox.SuspendLayout()
        Me.CommandsListView4GroupBox.SuspendLayout()
        CType(Me.BG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DummyGroupBox.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.HistoryContextMenuStrip.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.FavouritesToolStrip.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SearchListviewContextMenuStrip.SuspendLayout()
        Me.SearchTabToolStrip.SuspendLayout()
        Me.InterfaceBottomStatusStrip.SuspendLayout()
        CType(Me.PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DictionaryBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchDictDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CommandBox
        '
        Me.CommandBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(24, Byte), Integer), CType(CType(24, Byte), Integer))
        Me.CommandBox.ContextMenuStrip = Me.CommandBoxContextMenu
        Me.CommandBox.DetectUrls = False
        Me.CommandBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CommandBox.Font = New System.Drawing.Font("Lucida Console", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CommandBox.ForeColor = System.Drawing.Color.White
        Me.CommandBox.Location = New System.Drawing.Point(0, 330)
        Me.CommandBox.Margin = New System.Windows.Forms.Padding(0, 0, 9, 0)
        Me.CommandBox.MaxLength = 32768
        Me.CommandBox.Name = "CommandBox"
        Me.CommandBox.ReadOnly = True
        Me.CommandBox.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.CommandBox.Size = New System.Drawing.Size(790, 45)
        Me.CommandBox.TabIndex = 17
        Me.CommandBox.Text = ""
        '
        'CommandBoxContextMenu
        '
        Me.CommandBoxContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CommandBoxCopyToolStripMenuItem})
        Me.CommandBoxContextMenu.Name = "CommandBoxContextMenu"
        Me.CommandBoxContextMenu.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.CommandBoxContextMenu.ShowImageMargin = False
        Me.CommandBoxContextMenu.Size = New System.Drawing.Size(78, 26)
        '
        'CommandBoxCopyToolStripMenuItem
        '
        Me.CommandBoxCopyToolStripMenuItem.Enabled = False
        Me.CommandBoxCopyToolStripMenuItem.Name = "CommandBoxCopyToolStripMenuItem"
        Me.CommandBoxCopyToolStripMenuItem.Size = New System.Drawing.Size(77, 22)
        Me.CommandBoxCopyToolStripMenuItem.Text = "Copy"
        '
        'InterfaceTableLayoutPanel
        '
        Me.InterfaceTableLayoutPanel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.InterfaceTableLayoutPanel.ColumnCount = 1
        Me.InterfaceTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.InterfaceTableLayoutPanel.Controls.Add(Me.MainTabControl, 0, 0)
        Me.InterfaceTableLayoutPanel.Controls.Add(Me.CommandBox, 0, 1)
        Me.InterfaceTableLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InterfaceTableLayoutPanel.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.InterfaceTableLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.InterfaceTableLayoutPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.InterfaceTableLayoutPanel.Name = "InterfaceTableLayoutPanel"
        Me.InterfaceTableLayoutPanel.RowCount = 2
        Me.InterfaceTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 88.0814!))
        Me.InterfaceTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.9186!))
        Me.InterfaceTableLayoutPanel.Size = New System.Drawing.Size(791, 375)
        Me.InterfaceTableLayoutPanel.TabIndex = 1080
        '
        'MainTabControl
        '
        Me.MainTabControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.MainTabControl.Controls.Add(Me.BuilderTabPage)
        Me.MainTabControl.Controls.Add(Me.TabPage2)
        Me.MainTabControl.Controls.Add(Me.TabPage3)
        Me.MainTabControl.Controls.Add(Me.TabPage4)
        Me.MainTabControl.HotTrack = True
        Me.MainTabControl.ItemSize = New System.Drawing.Size(52, 18)
        Me.MainTabControl.Location = New System.Drawing.Point(0, 0)
        Me.MainTabControl.Margin = New System.Windows.Forms.Padding(0)
        Me.MainTabControl.Name = "MainTabControl"
        Me.MainTabControl.Padding = New System.Drawing.Point(0, 0)
        Me.MainTabControl.SelectedIndex = 0
        Me.MainTabControl.Size = New System.Drawing.Size(799, 330)
        Me.MainTabControl.TabIndex = 1076
        '
        'BuilderTabPage
        '
        Me.BuilderTabPage.Controls.Add(Me.TableLayoutPanel4)
        Me.BuilderTabPage.Location = New System.Drawing.Point(4, 22)
        Me.BuilderTabPage.Margin = New System.Windows.Forms.Padding(0)
        Me.BuilderTabPage.Name = "BuilderTabPage"
        Me.BuilderTabPage.Size = New System.Drawing.Size(791, 304)
        Me.BuilderTabPage.TabIndex = 4
        Me.BuilderTabPage.Text = " Builder "
        Me.BuilderTabPage.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 1
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.BuilderTabToolStrip, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.ListviewsPanel, 0, 1)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel4.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 2
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(791, 304)
        Me.TableLayoutPanel4.TabIndex = 1073
        '
        'BuilderTabToolStrip
        '
        Me.BuilderTabToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BuilderTabToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CommnadCategoryToolStripDropDownButton, Me.BackNavigationButton, Me.BackListButton, Me.ForwardListButton, Me.ForwardNavigationButton, Me.ToolStripSeparator2, Me.ExecuteCommandButton, Me.ResetAllButton, Me.ToolStripSeparator1, Me.CutToolStripButton, Me.CopyToolStripButton, Me.PasteToolStripButton, Me.ToolStripSeparator5, Me.AddToFavouritesToolStripButton, Me.ClearOutputScreenButton, Me.StopExecutionButton})
        Me.BuilderTabToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.BuilderTabToolStrip.Name = "BuilderTabToolStrip"
        Me.BuilderTabToolStrip.Padding = New System.Windows.Forms.Padding(0)
        Me.BuilderTabToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.BuilderTabToolStrip.Size = New System.Drawing.Size(791, 25)
        Me.BuilderTabToolStrip.Stretch = True
        Me.BuilderTabToolStrip.TabIndex = 0
        Me.BuilderTabToolStrip.Text = "ToolStrip2"
        '
        'CommnadCategoryToolStripDropDownButton
        '
        Me.CommnadCategoryToolStripDropDownButton.AutoSize = False
        Me.CommnadCategoryToolStripDropDownButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.CommnadCategoryToolStripDropDownButton.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.CommnadCategoryToolStripDropDownButton.ForeColor = System.Drawing.Color.Blue
        Me.CommnadCategoryToolStripDropDownButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CommnadCategoryToolStripDropDownButton.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.CommnadCategoryToolStripDropDownButton.Name = "CommnadCategoryToolStripDropDownButton"
        Me.CommnadCategoryToolStripDropDownButton.Size = New System.Drawing.Size(218, 22)
        Me.CommnadCategoryToolStripDropDownButton.Text = "Click Here to select a Command Category"
        Me.CommnadCategoryToolStripDropDownButton.ToolTipText = "Click Here to select Command Category"
        '
        'BackNavigationButton
        '
        Me.BackNavigationButton.AutoToolTip = False
        Me.BackNavigationButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BackNavigationButton.Enabled = False
        Me.BackNavigationButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.BackNavigationButton.Image = CType(resources.GetObject("BackNavigationButton.Image"), System.Drawing.Image)
        Me.BackNavigationButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BackNavigationButton.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
        Me.BackNavigationButton.Name = "BackNavigationButton"
        Me.BackNavigationButton.Size = New System.Drawing.Size(23, 22)
        Me.BackNavigationButton.Text = "Previous"
        Me.BackNavigationButton.ToolTipText = "Go Back to the Previously Selected command"
        '
        'BackListButton
        '
        Me.BackListButton.AutoSize = False
        Me.BackListButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BackListButton.Enabled = False
        Me.BackListButton.Image = CType(resources.GetObject("BackListButton.Image"), System.Drawing.Image)
        Me.BackListButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BackListButton.Name = "BackListButton"
        Me.BackListButton.Size = New System.Drawing.Size(14, 22)
        '
        'ForwardListButton
        '
        Me.ForwardListButton.AutoSize = False
        Me.ForwardListButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ForwardListButton.Enabled = False
        Me.ForwardListButton.Image = CType(resources.GetObject("ForwardListButton.Image"), System.Drawing.Image)
        Me.ForwardListButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ForwardListButton.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
        Me.ForwardListButton.Name = "ForwardListButton"
        Me.ForwardListButton.Size = New System.Drawing.Size(14, 22)
        '
        'ForwardNavigationButton
        '
        Me.ForwardNavigationButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ForwardNavigationButton.Enabled = False
        Me.ForwardNavigationButton.Image = CType(resources.GetObject("ForwardNavigationButton.Image"), System.Drawing.Image)
        Me.ForwardNavigationButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ForwardNavigationButton.Name = "ForwardNavigationButton"
        Me.ForwardNavigationButton.Size = New System.Drawing.Size(23, 22)
        Me.ForwardNavigationButton.ToolTipText = "Go to the Next Selected Command"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Margin = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ExecuteCommandButton
        '
        Me.ExecuteCommandButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ExecuteCommandButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExecuteAndOutputOneScreenAtATimeMoreToolStripMenuItem, Me.ExecuteAndRedirectToFileToolStripMenuItem, Me.ExecuteAndRedirectToClipboardToolStripMenuItem, Me.PasteToCommandPromptWithoutExecutingToolStripMenuItem})
        Me.ExecuteCommandButton.Enabled = False
        Me.ExecuteCommandButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExecuteCommandButton.ForeColor = System.Drawing.Color.Red
        Me.ExecuteCommandButton.Image = CType(resources.GetObject("ExecuteCommandButton.Image"), System.Drawing.Image)
        Me.ExecuteCommandButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExecuteCommandButton.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
        Me.ExecuteCommandButton.Name = "ExecuteCommandButton"
        Me.ExecuteCommandButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExecuteCommandButton.Size = New System.Drawing.Size(32, 22)
        Me.ExecuteCommandButton.Text = "Execute"
        Me.ExecuteCommandButton.ToolTipText = "Execute"
        '
        'ExecuteAndOutputOneScreenAtATimeMoreToolStripMenuItem
        '
        Me.ExecuteAndOutputOneScreenAtATimeMoreToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ExecuteAndOutputOneScreenAtATimeMoreToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExecuteAndOutputOneScreenAtATimeMoreToolStripMenuItem.Name = "ExecuteAndOutputOneScreenAtATimeMoreToolStripMenuItem"
        Me.ExecuteAndOutputOneScreenAtATimeMoreToolStripMenuItem.Size = New System.Drawing.Size(312, 22)
        Me.ExecuteAndOutputOneScreenAtATimeMoreToolStripMenuItem.Text = "Execute and Output One Screen at a Time (More)"
        '
        'ExecuteAndRedirectToFileToolStripMenuItem
        '
        Me.ExecuteAndRedirectToFileToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ExecuteAndRedirectToFileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewOverwriteToolStripMenuItem, Me.AppendToolStripMenuItem})
        Me.ExecuteAndRedirectToFileToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExecuteAndRedirectToFileToolStripMenuItem.Name = "ExecuteAndRedirectToFileToolStripMenuItem"
        Me.ExecuteAndRedirectToFileToolStripMenuItem.Size = New System.Drawing.Size(312, 22)
        Me.ExecuteAndRedirectToFileToolStripMenuItem.Text = "Execute and Redirect Output  to File"
        '
        'NewOverwriteToolStripMenuItem
        '
        Me.NewOverwriteToolStripMenuItem.Name = "NewOverwriteToolStripMenuItem"
        Me.NewOverwriteToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.NewOverwriteToolStripMenuItem.Text = "New/Overwrite"
        '
        'AppendToolStripMenuItem
        '
        Me.AppendToolStripMenuItem.Name = "AppendToolStripMenuItem"
        Me.AppendToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.AppendToolStripMenuItem.Text = "Append"
        '
        'ExecuteAndRedirectToClipboardToolStripMenuItem
        '
        Me.ExecuteAndRedirectToClipboardToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ExecuteAndRedirectToClipboardToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExecuteAndRedirectToClipboardToolStripMenuItem.Name = "ExecuteAndRedirectToClipboardToolStripMenuItem"
        Me.ExecuteAndRedirectToClipboardToolStripMenuItem.Size = New System.Drawing.Size(312, 22)
        Me.ExecuteAndRedirectToClipboardToolStripMenuItem.Text = "Execute and Redirect Output to Clipboard"
        '
        'PasteToCommandPromptWithoutExecutingToolStripMenuItem
        '
        Me.PasteToCommandPromptWithoutExecutingToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.PasteToCommandPromptWithoutExecutingToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PasteToCommandPromptWithoutExecutingToolStripMenuItem.Name = "PasteToCommandPromptWithoutExecutingToolStripMenuItem"
        Me.PasteToCommandPromptWithoutExecutingToolStripMenuItem.Size = New System.Drawing.Size(312, 22)
        Me.PasteToCommandPromptWithoutExecutingToolStripMenuItem.Text = "Paste to Command Prompt without Executing"
        '
        'ResetAllButton
        '
        Me.ResetAllButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ResetAllButton.Enabled = False
        Me.ResetAllButton.Image = CType(resources.GetObject("ResetAllButton.Image"), System.Drawing.Image)
        Me.ResetAllButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ResetAllButton.Margin = New System.Windows.Forms.Padding(10, 1, 10, 2)
        Me.ResetAllButton.Name = "ResetAllButton"
        Me.ResetAllButton.Size = New System.Drawing.Size(23, 22)
        Me.ResetAllButton.Text = "Reset"
        Me.ResetAllButton.ToolTipText = "Reset/Clear all command switches"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'CutToolStripButton
        '
        Me.CutToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CutToolStripButton.Image = CType(resources.GetObject("CutToolStripButton.Image"), System.Drawing.Image)
        Me.CutToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CutToolStripButton.Margin = New System.Windows.Forms.Padding(5, 1, 0, 2)
        Me.CutToolStripButton.Name = "CutToolStripButton"
        Me.CutToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.CutToolStripButton.Text = "C&ut"
        '
        'CopyToolStripButton
        '
        Me.CopyToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CopyToolStripButton.Image = CType(resources.GetObject("CopyToolStripButton.Image"), System.Drawing.Image)
        Me.CopyToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopyToolStripButton.Name = "CopyToolStripButton"
        Me.CopyToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.CopyToolStripButton.Text = "&Copy"
        '
        'PasteToolStripButton
        '
        Me.PasteToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PasteToolStripButton.Image = CType(resources.GetObject("PasteToolStripButton.Image"), System.Drawing.Image)
        Me.PasteToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PasteToolStripButton.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.PasteToolStripButton.Name = "PasteToolStripButton"
        Me.PasteToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.PasteToolStripButton.Text = "&Paste"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'AddToFavouritesToolStripButton
        '
        Me.AddToFavouritesToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AddToFavouritesToolStripButton.Enabled = False
        Me.AddToFavouritesToolStripButton.Image = My.Resources.Resources.Star
        Me.AddToFavouritesToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AddToFavouritesToolStripButton.Margin = New System.Windows.Forms.Padding(5, 1, 0, 2)
        Me.AddToFavouritesToolStripButton.Name = "AddToFavouritesToolStripButton"
        Me.AddToFavouritesToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.AddToFavouritesToolStripButton.ToolTipText = "Add The Current Command To Favourites"
        '
        'ClearOutputScreenButton
        '
        Me.ClearOutputScreenButton.Image = CType(resources.GetObject("ClearOutputScreenButton.Image"), System.Drawing.Image)
        Me.ClearOutputScreenButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ClearOutputScreenButton.Margin = New System.Windows.Forms.Padding(10, 1, 5, 2)
        Me.ClearOutputScreenButton.Name = "ClearOutputScreenButton"
        Me.ClearOutputScreenButton.Size = New System.Drawing.Size(23, 22)
        Me.ClearOutputScreenButton.ToolTipText = "Clear the Command prompt window"
        '
        'StopExecutionButton
        '
        Me.StopExecutionButton.Image = CType(resources.GetObject("StopExecutionButton.Image"), System.Drawing.Image)
        Me.StopExecutionButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.StopExecutionButton.Margin = New System.Windows.Forms.Padding(5, 1, 0, 2)
        Me.StopExecutionButton.Name = "StopExecutionButton"
        Me.StopExecutionButton.Size = New System.Drawing.Size(23, 22)
        Me.StopExecutionButton.ToolTipText = "Stop the Command Currently Executing in the Command Prompt Window (Control-C)"
        '
        'ListviewsPanel
        '
        Me.ListviewsPanel.Controls.Add(Me.CommandsListView1GroupBox)
        Me.ListviewsPanel.Controls.Add(Me.CommandsListView2GroupBox)
        Me.ListviewsPanel.Controls.Add(Me.CommandsListView6GroupBox)
        Me.ListviewsPanel.Controls.Add(Me.CommandsListView5GroupBox)
        Me.ListviewsPanel.Controls.Add(Me.CommandsListView3GroupBox)
        Me.ListviewsPanel.Controls.Add(Me.LastCommandsListViewGroupBox)
        Me.ListviewsPanel.Controls.Add(Me.CommandsListView4GroupBox)
        Me.ListviewsPanel.Controls.Add(Me.BG)
        Me.ListviewsPanel.Controls.Add(Me.PictureBox1)
        Me.ListviewsPanel.Controls.Add(Me.DummyGroupBox)
        Me.ListviewsPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListviewsPanel.Location = New System.Drawing.Point(0, 25)
        Me.ListviewsPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.ListviewsPanel.Name = "ListviewsPanel"
        Me.ListviewsPanel.Size = New System.Drawing.Size(791, 279)
        Me.ListviewsPanel.TabIndex = 1
        '
        'CommandsListView1GroupBox
        '
        Me.CommandsListView1GroupBox.Controls.Add(Me.CommandsListView1)
        Me.CommandsListView1GroupBox.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CommandsListView1GroupBox.Location = New System.Drawing.Point(0, -4)
        Me.CommandsListView1GroupBox.Name = "CommandsListView1GroupBox"
        Me.CommandsListView1GroupBox.Size = New System.Drawing.Size(92, 252)
        Me.CommandsListView1GroupBox.TabIndex = 1
        Me.CommandsListView1GroupBox.TabStop = False
        Me.CommandsListView1GroupBox.Visible = False
        '
        'CommandsListView1
        '
        Me.CommandsListView1.BackColor = System.Drawing.Color.White
        Me.CommandsListView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CommandsListView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CommandsListView1.ForeColor = System.Drawing.Color.Yellow
        Me.CommandsListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.CommandsListView1.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3})
        Me.CommandsListView1.Location = New System.Drawing.Point(4, 10)
        Me.CommandsListView1.MultiSelect = False
        Me.CommandsListView1.Name = "CommandsListView1"
        Me.CommandsListView1.ShowGroups = False
        Me.CommandsListView1.ShowItemToolTips = True
        Me.CommandsListView1.Size = New System.Drawing.Size(84, 238)
        Me.CommandsListView1.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.CommandsListView1.TabIndex = 1
        Me.CommandsListView1.UseCompatibleStateImageBehavior = False
        Me.CommandsListView1.View = System.Windows.Forms.View.List
        '
        'CommandsListView2GroupBox
        '
        Me.CommandsListView2GroupBox.Controls.Add(Me.CommandsListView2)
        Me.CommandsListView2GroupBox.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CommandsListView2GroupBox.Location = New System.Drawing.Point(92, -4)
        Me.CommandsListView2GroupBox.Name = "CommandsListView2GroupBox"
        Me.CommandsListView2GroupBox.Size = New System.Drawing.Size(92, 252)
        Me.CommandsListView2GroupBox.TabIndex = 2
        Me.CommandsListView2GroupBox.TabStop = False
        Me.CommandsListView2GroupBox.Visible = False
        '
        'CommandsListView2
        '
        Me.CommandsListView2.BackColor = System.Drawing.Color.White
        Me.CommandsListView2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CommandsListView2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CommandsListView2.GridLines = True
        Me.CommandsListView2.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem4, ListViewItem5, ListViewItem6, ListViewItem7})
        Me.CommandsListView2.Location = New System.Drawing.Point(4, 10)
        Me.CommandsListView2.MultiSelect = False
        Me.CommandsListView2.Name = "CommandsListView2"
        Me.CommandsListView2.ShowItemToolTips = True
        Me.CommandsListView2.Size = New System.Drawing.Size(84, 238)
        Me.CommandsListView2.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.CommandsListView2.TabIndex = 2
        Me.CommandsListView2.UseCompatibleStateImageBehavior = False
        Me.CommandsListView2.View = System.Windows.Forms.View.List
        '
        'CommandsListView6GroupBox
        '
        Me.CommandsListView6GroupBox.Controls.Add(Me.CommandsListView6)
        Me.CommandsListView6GroupBox.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CommandsListView6GroupBox.Location = New System.Drawing.Point(460, -4)
        Me.CommandsListView6GroupBox.Name = "CommandsListView6GroupBox"
        Me.CommandsListView6GroupBox.Size = New System.Drawing.Size(92, 252)
        Me.CommandsListView6GroupBox.TabIndex = 6
        Me.CommandsListView6GroupBox.TabStop = False
        Me.CommandsListView6GroupBox.Visible = False
        '
        'CommandsListView6
        '
        Me.CommandsListView6.BackColor = System.Drawing.Color.White
        Me.CommandsListView6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CommandsListView6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CommandsListView6.Location = New System.Drawing.Point(4, 10)
        Me.CommandsListView6.MultiSelect = False
        Me.CommandsListView6.Name = "CommandsListView6"
        Me.CommandsListView6.ShowItemToolTips = True
        Me.CommandsListView6.Size = New System.Drawing.Size(84, 238)
        Me.CommandsListView6.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.CommandsListView6.TabIndex = 3
        Me.CommandsListView6.UseCompatibleStateImageBehavior = False
        Me.CommandsListView6.View = System.Windows.Forms.View.List
        '
        'CommandsListView5GroupBox
        '
        Me.CommandsListView5GroupBox.Controls.Add(Me.CommandsListView5)
        Me.CommandsListView5GroupBox.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CommandsListView5GroupBox.Location = New System.Drawing.Point(368, -4)
        Me.CommandsListView5GroupBox.Name = "CommandsListView5GroupBox"
        Me.CommandsListView5GroupBox.Size = New System.Drawing.Size(92, 252)
        Me.CommandsListView5GroupBox.TabIndex = 5
        Me.CommandsListView5GroupBox.TabStop = False
        Me.CommandsListView5GroupBox.Visible = False
        '
        'CommandsListView5
        '
        Me.CommandsListView5.BackColor = System.Drawing.Color.White
        Me.CommandsListView5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CommandsListView5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CommandsListView5.Location = New System.Drawing.Point(4, 10)
        Me.CommandsListView5.MultiSelect = False
        Me.CommandsListView5.Name = "CommandsListView5"
        Me.CommandsListView5.ShowItemToolTips = True
        Me.CommandsListView5.Size = New System.Drawing.Size(84, 238)
        Me.CommandsListView5.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.CommandsListView5.TabIndex = 3
        Me.CommandsListView5.UseCompatibleStateImageBehavior = False
        Me.CommandsListView5.View = System.Windows.Forms.View.List
        '
        'CommandsListView3GroupBox
        '
        Me.CommandsListView3GroupBox.Controls.Add(Me.CommandsListView3)
        Me.CommandsListView3GroupBox.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CommandsListView3GroupBox.Location = New System.Drawing.Point(184, -4)
        Me.CommandsListView3GroupBox.Name = "CommandsListView3GroupBox"
        Me.CommandsListView3GroupBox.Size = New System.Drawing.Size(92, 252)
        Me.CommandsListView3GroupBox.TabIndex = 3
        Me.CommandsListView3GroupBox.TabStop = False
        Me.CommandsListView3GroupBox.Visible = False
        '
        'CommandsListView3
        '
        Me.CommandsListView3.Alignment = System.Windows.Forms.ListViewAlignment.SnapToGrid
        Me.CommandsListView3.BackColor = System.Drawing.Color.White
        Me.CommandsListView3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CommandsListView3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CommandsListView3.GridLines = True
        Me.CommandsListView3.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.CommandsListView3.Location = New System.Drawing.Point(4, 10)
        Me.CommandsListView3.MultiSelect = False
        Me.CommandsListView3.Name = "CommandsListView3"
        Me.CommandsListView3.ShowItemToolTips = True
        Me.CommandsListView3.Size = New System.Drawing.Size(84, 238)
        Me.CommandsListView3.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.CommandsListView3.TabIndex = 3
        Me.CommandsListView3.UseCompatibleStateImageBehavior = False
        Me.CommandsListView3.View = System.Windows.Forms.View.List
        '
        'LastCommandsListViewGroupBox
        '
        Me.LastCommandsListViewGroupBox.Controls.Add(Me.LastCommandsListView)
        Me.LastCommandsListViewGroupBox.Controls.Add(Me.MultiInputTextGroupBox)
        Me.LastCommandsListViewGroupBox.Controls.Add(Me.ComboBox1GroupBox)
        Me.LastCommandsListViewGroupBox.Controls.Add(Me.InputCheckGroupBox)
        Me.LastCommandsListViewGroupBox.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LastCommandsListViewGroupBox.Location = New System.Drawing.Point(552, -4)
        Me.LastCommandsListViewGroupBox.Name = "LastCommandsListViewGroupBox"
        Me.LastCommandsListViewGroupBox.Size = New System.Drawing.Size(228, 252)
        Me.LastCommandsListViewGroupBox.TabIndex = 8
        Me.LastCommandsListViewGroupBox.TabStop = False
        Me.LastCommandsListViewGroupBox.Visible = False
        '
        'LastCommandsListView
        '
        Me.LastCommandsListView.BackColor = System.Drawing.Color.White
        Me.LastCommandsListView.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LastCommandsListView.CheckBoxes = True
        Me.LastCommandsListView.ContextMenuStrip = Me.LastListviewContextMenuStrip
        Me.LastCommandsListView.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        ListViewItem9.StateImageIndex = 0
        Me.LastCommandsListView.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem9})
        Me.LastCommandsListView.LabelWrap = False
        Me.LastCommandsListView.Location = New System.Drawing.Point(4, 10)
        Me.LastCommandsListView.MultiSelect = False
        Me.LastCommandsListView.Name = "LastCommandsListView"
        Me.LastCommandsListView.ShowGroups = False
        Me.LastCommandsListView.Size = New System.Drawing.Size(221, 209)
        Me.LastCommandsListView.TabIndex = 9
        Me.LastCommandsListView.UseCompatibleStateImageBehavior = False
        Me.LastCommandsListView.View = System.Windows.Forms.View.List
        '
        'LastListviewContextMenuStrip
        '
        Me.LastListviewContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClearSelected, Me.AutomaticQuoteMarksToolStripMenuItem, Me.ClearAllCheckboxesToolStripMenuItem})
        Me.LastListviewContextMenuStrip.Name = "LastCommandsListviewContextMenuStrip"
        Me.LastListviewContextMenuStrip.ShowCheckMargin = True
        Me.LastListviewContextMenuStrip.ShowImageMargin = False
        Me.LastListviewContextMenuStrip.Size = New System.Drawing.Size(187, 70)
        '
        'ClearSelected
        '
        Me.ClearSelected.Name = "ClearSelected"
        Me.ClearSelected.Size = New System.Drawing.Size(186, 22)
        Me.ClearSelected.Text = "Reset selected Switch"
        '
        'AutomaticQuoteMarksToolStripMenuItem
        '
        Me.AutomaticQuoteMarksToolStripMenuItem.CheckOnClick = True
        Me.AutomaticQuoteMarksToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.AutomaticQuoteMarksToolStripMenuItem.Name = "AutomaticQuoteMarksToolStripMenuItem"
        Me.AutomaticQuoteMarksToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.AutomaticQuoteMarksToolStripMenuItem.Text = "AutoQuote"
        Me.AutomaticQuoteMarksToolStripMenuItem.ToolTipText = "Pad Switch Text with Quotation Marks if it Contains Spaces"
        '
        'ClearAllCheckboxesToolStripMenuItem
        '
        Me.ClearAllCheckboxesToolStripMenuItem.Name = "ClearAllCheckboxesToolStripMenuItem"
        Me.ClearAllCheckboxesToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.ClearAllCheckboxesToolStripMenuItem.Text = "Uncheck all Switches"
        '
        'MultiInputTextGroupBox
        '
        Me.MultiInputTextGroupBox.Controls.Add(Me.MultiInputText)
        Me.MultiInputTextGroupBox.Controls.Add(Me.BrowseButton)
        Me.MultiInputTextGroupBox.Location = New System.Drawing.Point(4, 215)
        Me.MultiInputTextGroupBox.Name = "MultiInputTextGroupBox"
        Me.MultiInputTextGroupBox.Size = New System.Drawing.Size(221, 33)
        Me.MultiInputTextGroupBox.TabIndex = 10
        Me.MultiInputTextGroupBox.TabStop = False
        Me.MultiInputTextGroupBox.Visible = False
        '
        'MultiInputText
        '
        Me.MultiInputText.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.MultiInputText.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.MultiInputText.BackColor = System.Drawing.Color.White
        Me.MultiInputText.ContextMenuStrip = Me.MultiInputTextContextMenuStrip
        Me.MultiInputText.ForeColor = System.Drawing.Color.Black
        Me.MultiInputText.Location = New System.Drawing.Point(4, 9)
        Me.MultiInputText.MaxLength = 1000
        Me.MultiInputText.Name = "MultiInputText"
        Me.MultiInputText.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.MultiInputText.Size = New System.Drawing.Size(214, 20)
        Me.MultiInputText.TabIndex = 11
        '
        'MultiInputTextContextMenuStrip
        '
        Me.MultiInputTextContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CutToolStripMenuItem, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.ClearToolStripMenuItem})
        Me.MultiInputTextContextMenuStrip.Name = "MultiInputTextContextMenuStrip"
        Me.MultiInputTextContextMenuStrip.ShowImageMargin = False
        Me.MultiInputTextContextMenuStrip.Size = New System.Drawing.Size(78, 92)
        '
        'CutToolStripMenuItem
        '
        Me.CutToolStripMenuItem.Enabled = False
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.Size = New System.Drawing.Size(77, 22)
        Me.CutToolStripMenuItem.Text = "Cut"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Enabled = False
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(77, 22)
        Me.CopyToolStripMenuItem.Text = "Copy"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Enabled = False
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(77, 22)
        Me.PasteToolStripMenuItem.Text = "Paste"
        '
        'ClearToolStripMenuItem
        '
        Me.ClearToolStripMenuItem.Enabled = False
        Me.ClearToolStripMenuItem.Name = "ClearToolStripMenuItem"
        Me.ClearToolStripMenuItem.Size = New System.Drawing.Size(77, 22)
        Me.ClearToolStripMenuItem.Text = "Clear"
        '
        'BrowseButton
        '
        Me.BrowseButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BrowseButton.Location = New System.Drawing.Point(152, 9)
        Me.BrowseButton.Name = "BrowseButton"
        Me.BrowseButton.Size = New System.Drawing.Size(66, 20)
        Me.BrowseButton.TabIndex = 12
        Me.BrowseButton.Text = "Browse"
        '
        'ComboBox1GroupBox
        '
        Me.ComboBox1GroupBox.Controls.Add(Me.ComboBox1)
        Me.ComboBox1GroupBox.Location = New System.Drawing.Point(4, 215)
        Me.ComboBox1GroupBox.Name = "ComboBox1GroupBox"
        Me.ComboBox1GroupBox.Size = New System.Drawing.Size(221, 33)
        Me.ComboBox1GroupBox.TabIndex = 12
        Me.ComboBox1GroupBox.TabStop = False
        Me.ComboBox1GroupBox.Visible = False
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownHeight = 206
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.DropDownWidth = 213
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.IntegralHeight = False
        Me.ComboBox1.Location = New System.Drawing.Point(4, 9)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(226, 21)
        Me.ComboBox1.TabIndex = 1073
        '
        'InputCheckGroupBox
        '
        Me.InputCheckGroupBox.Controls.Add(Me.InputCheckBox)
        Me.InputCheckGroupBox.Location = New System.Drawing.Point(4, 215)
        Me.InputCheckGroupBox.Name = "InputCheckGroupBox"
        Me.InputCheckGroupBox.Size = New System.Drawing.Size(84, 33)
        Me.InputCheckGroupBox.TabIndex = 14
        Me.InputCheckGroupBox.TabStop = False
        Me.InputCheckGroupBox.Visible = False
        '
        'InputCheckBox
        '
        Me.InputCheckBox.Location = New System.Drawing.Point(8, 12)
        Me.InputCheckBox.Name = "InputCheckBox"
        Me.InputCheckBox.Size = New System.Drawing.Size(72, 16)
        Me.InputCheckBox.TabIndex = 15
        Me.InputCheckBox.Text = "On/Off"
        '
        'CommandsListView4GroupBox
        '
        Me.CommandsListView4GroupBox.Controls.Add(Me.CommandsListView4)
        Me.CommandsListView4GroupBox.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CommandsListView4GroupBox.Location = New System.Drawing.Point(276, -4)
        Me.CommandsListView4GroupBox.Name = "CommandsListView4GroupBox"
        Me.CommandsListView4GroupBox.Size = New System.Drawing.Size(92, 252)
        Me.CommandsListView4GroupBox.TabIndex = 4
        Me.CommandsListView4GroupBox.TabStop = False
        Me.CommandsListView4GroupBox.Visible = False
        '
        'CommandsListView4
        '
        Me.CommandsListView4.BackColor = System.Drawing.Color.White
        Me.CommandsListView4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CommandsListView4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CommandsListView4.Location = New System.Drawing.Point(4, 10)
        Me.CommandsListView4.MultiSelect = False
        Me.CommandsListView4.Name = "CommandsListView4"
        Me.CommandsListView4.ShowItemToolTips = True
        Me.CommandsListView4.Size = New System.Drawing.Size(84, 238)
        Me.CommandsListView4.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.CommandsListView4.TabIndex = 0
        Me.CommandsListView4.UseCompatibleStateImageBehavior = False
        Me.CommandsListView4.View = System.Windows.Forms.View.List
        '
        'BG
        '
        Me.BG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BG.BackColor = System.Drawing.SystemColors.Control
        Me.BG.BackgroundImage = CType(resources.GetObject("BG.BackgroundImage"), System.Drawing.Image)
        Me.BG.Location = New System.Drawing.Point(0, 0)
        Me.BG.Margin = New System.Windows.Forms.Padding(0)
        Me.BG.Name = "BG"
        Me.BG.Size = New System.Drawing.Size(791, 281)
        Me.BG.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.BG.TabIndex = 1065
        Me.BG.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(575, 227)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(188, 15)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 1072
        Me.PictureBox1.TabStop = False
        '
        'DummyGroupBox
        '
        Me.DummyGroupBox.Controls.Add(Me.Dummy)
        Me.DummyGroupBox.Location = New System.Drawing.Point(658, 173)
        Me.DummyGroupBox.Name = "DummyGroupBox"
        Me.DummyGroupBox.Size = New System.Drawing.Size(76, 25)
        Me.DummyGroupBox.TabIndex = 9
        Me.DummyGroupBox.TabStop = False
        '
        'Dummy
        '
        Me.Dummy.AutoSize = True
        Me.Dummy.Location = New System.Drawing.Point(6, 8)
        Me.Dummy.Name = "Dummy"
        Me.Dummy.Size = New System.Drawing.Size(61, 17)
        Me.Dummy.TabIndex = 9
        Me.Dummy.TabStop = False
        Me.Dummy.Text = "Dummy"
        Me.Dummy.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.TableLayoutPanel2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(791, 304)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = " Execution History "
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.ExecutionHistoryListView, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.ToolStrip1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.ExecutionHistoryCommandTextBox, 0, 2)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(791, 304)
        Me.TableLayoutPanel2.TabIndex = 31
        '
        'ExecutionHistoryListView
        '
        Me.ExecutionHistoryListView.AutoArrange = False
        Me.ExecutionHistoryListView.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.ExecutionHistoryListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.ExecutionHistoryListView.ContextMenuStrip = Me.HistoryContextMenuStrip
        Me.ExecutionHistoryListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ExecutionHistoryListView.Font = New System.Drawing.Font("Lucida Console", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExecutionHistoryListView.ForeColor = System.Drawing.Color.White
        Me.ExecutionHistoryListView.FullRowSelect = True
        Me.ExecutionHistoryListView.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ExecutionHistoryListView.HideSelection = False
        Me.ExecutionHistoryListView.Location = New System.Drawing.Point(0, 28)
        Me.ExecutionHistoryListView.Margin = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.ExecutionHistoryListView.Name = "ExecutionHistoryListView"
        Me.ExecutionHistoryListView.ShowGroups = False
        Me.ExecutionHistoryListView.ShowItemToolTips = True
        Me.ExecutionHistoryListView.Size = New System.Drawing.Size(791, 186)
        Me.ExecutionHistoryListView.TabIndex = 30
        Me.ExecutionHistoryListView.UseCompatibleStateImageBehavior = False
        Me.ExecutionHistoryListView.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 750
        '
        'HistoryContextMenuStrip
        '
        Me.HistoryContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopySelectedToolStripMenuItem, Me.ClearHistoryWindowToolStripMenuItem})
        Me.HistoryContextMenuStrip.Name = "HistoryContextMenuStrip"
        Me.HistoryContextMenuStrip.ShowImageMargin = False
        Me.HistoryContextMenuStrip.Size = New System.Drawing.Size(161, 48)
        '
        'CopySelectedToolStripMenuItem
        '
        Me.CopySelectedToolStripMenuItem.Enabled = False
        Me.CopySelectedToolStripMenuItem.Name = "CopySelectedToolStripMenuItem"
        Me.CopySelectedToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.CopySelectedToolStripMenuItem.Text = "Copy selected"
        '
        'ClearHistoryWindowToolStripMenuItem
        '
        Me.ClearHistoryWindowToolStripMenuItem.Enabled = False
        Me.ClearHistoryWindowToolStripMenuItem.Name = "ClearHistoryWindowToolStripMenuItem"
        Me.ClearHistoryWindowToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.ClearHistoryWindowToolStripMenuItem.Text = "Clear history window"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExecHistoryExecuteToolStripButton, Me.ExecHistoryShowCmdToolStripButton, Me.ExecHistoryCopyToolStripButton1, Me.ExecHistoryClearToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0, 2, 1, 0)
        Me.ToolStrip1.Size = New System.Drawing.Size(791, 25)
        Me.ToolStrip1.TabIndex = 31
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ExecHistoryExecuteToolStripButton
        '
        Me.ExecHistoryExecuteToolStripButton.Enabled = False
        Me.ExecHistoryExecuteToolStripButton.Image = My.Resources.Resources.enterbuttonicon
        Me.ExecHistoryExecuteToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExecHistoryExecuteToolStripButton.Margin = New System.Windows.Forms.Padding(2, 1, 5, 2)
        Me.ExecHistoryExecuteToolStripButton.Name = "ExecHistoryExecuteToolStripButton"
        Me.ExecHistoryExecuteToolStripButton.Size = New System.Drawing.Size(67, 20)
        Me.ExecHistoryExecuteToolStripButton.Text = "Execute"
        '
        'ExecHistoryShowCmdToolStripButton
        '
        Me.ExecHistoryShowCmdToolStripButton.Enabled = False
        Me.ExecHistoryShowCmdToolStripButton.ForeColor = System.Drawing.Color.Maroon
        Me.ExecHistoryShowCmdToolStripButton.Image = My.Resources.Resources.dark_green_arrow
        Me.ExecHistoryShowCmdToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExecHistoryShowCmdToolStripButton.Margin = New System.Windows.Forms.Padding(5, 1, 5, 2)
        Me.ExecHistoryShowCmdToolStripButton.Name = "ExecHistoryShowCmdToolStripButton"
        Me.ExecHistoryShowCmdToolStripButton.Size = New System.Drawing.Size(56, 20)
        Me.ExecHistoryShowCmdToolStripButton.Text = "Show"
        Me.ExecHistoryShowCmdToolStripButton.ToolTipText = "Go to Selected Command in Builder"
        '
        'ExecHistoryCopyToolStripButton1
        '
        Me.ExecHistoryCopyToolStripButton1.Enabled = False
        Me.ExecHistoryCopyToolStripButton1.Image = CType(resources.GetObject("ExecHistoryCopyToolStripButton1.Image"), System.Drawing.Image)
        Me.ExecHistoryCopyToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExecHistoryCopyToolStripButton1.Margin = New System.Windows.Forms.Padding(5, 1, 5, 2)
        Me.ExecHistoryCopyToolStripButton1.Name = "ExecHistoryCopyToolStripButton1"
        Me.ExecHistoryCopyToolStripButton1.Size = New System.Drawing.Size(55, 20)
        Me.ExecHistoryCopyToolStripButton1.Text = "Copy"
        Me.ExecHistoryCopyToolStripButton1.ToolTipText = "Copy Selected Commands"
        '
        'ExecHistoryClearToolStripButton
        '
        Me.ExecHistoryClearToolStripButton.Enabled = False
        Me.ExecHistoryClearToolStripButton.Image = CType(resources.GetObject("ExecHistoryClearToolStripButton.Image"), System.Drawing.Image)
        Me.ExecHistoryClearToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExecHistoryClearToolStripButton.Margin = New System.Windows.Forms.Padding(5, 1, 5, 2)
        Me.ExecHistoryClearToolStripButton.Name = "ExecHistoryClearToolStripButton"
        Me.ExecHistoryClearToolStripButton.Size = New System.Drawing.Size(71, 20)
        Me.ExecHistoryClearToolStripButton.Text = "Clear All"
        Me.ExecHistoryClearToolStripButton.ToolTipText = "Clear All History Entries"
        '
        'ExecutionHistoryCommandTextBox
        '
        Me.ExecutionHistoryCommandTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.ExecutionHistoryCommandTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ExecutionHistoryCommandTextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ExecutionHistoryCommandTextBox.Font = New System.Drawing.Font("Lucida Console", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExecutionHistoryCommandTextBox.ForeColor = System.Drawing.Color.White
        Me.ExecutionHistoryCommandTextBox.Location = New System.Drawing.Point(0, 216)
        Me.ExecutionHistoryCommandTextBox.Margin = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.ExecutionHistoryCommandTextBox.Name = "ExecutionHistoryCommandTextBox"
        Me.ExecutionHistoryCommandTextBox.ReadOnly = True
        Me.ExecutionHistoryCommandTextBox.Size = New System.Drawing.Size(791, 88)
        Me.ExecutionHistoryCommandTextBox.TabIndex = 32
        Me.ExecutionHistoryCommandTextBox.Text = ""
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.TableLayoutPanel3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(1)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(791, 304)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = " Favorites "
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.FavouritesToolStrip, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.FavouritesListView, 0, 1)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(791, 304)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'FavouritesToolStrip
        '
        Me.FavouritesToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.FavouritesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FavouritesCategoryToolStripDropDownButton, Me.ToolStripSeparator9, Me.ExecuteFavouriteToolStripButton, Me.ToolStripSeparator8, Me.AddFavouriteToolStripButton, Me.EditFavouriteToolStripButton, Me.DeleteFavouriteToolStripButton, Me.ToolStripSeparator10, Me.ClearFavouritesToolStripButton})
        Me.FavouritesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.FavouritesToolStrip.Name = "FavouritesToolStrip"
        Me.FavouritesToolStrip.Size = New System.Drawing.Size(791, 25)
        Me.FavouritesToolStrip.TabIndex = 0
        Me.FavouritesToolStrip.Text = "ToolStrip2"
        '
        'FavouritesCategoryToolStripDropDownButton
        '
        Me.FavouritesCategoryToolStripDropDownButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.FavouritesCategoryToolStripDropDownButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FavouritesCategoryToolStripDropDownButton.Name = "FavouritesCategoryToolStripDropDownButton"
        Me.FavouritesCategoryToolStripDropDownButton.Size = New System.Drawing.Size(93, 22)
        Me.FavouritesCategoryToolStripDropDownButton.Text = "All Categories"
        Me.FavouritesCategoryToolStripDropDownButton.ToolTipText = "Display Favourites under Selected Category"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'ExecuteFavouriteToolStripButton
        '
        Me.ExecuteFavouriteToolStripButton.Enabled = False
        Me.ExecuteFavouriteToolStripButton.Image = My.Resources.Resources.enterbuttonicon
        Me.ExecuteFavouriteToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExecuteFavouriteToolStripButton.Margin = New System.Windows.Forms.Padding(15, 1, 0, 2)
        Me.ExecuteFavouriteToolStripButton.Name = "ExecuteFavouriteToolStripButton"
        Me.ExecuteFavouriteToolStripButton.Size = New System.Drawing.Size(67, 22)
        Me.ExecuteFavouriteToolStripButton.Text = "Execute"
        Me.ExecuteFavouriteToolStripButton.ToolTipText = "Execute Selected"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Margin = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'AddFavouriteToolStripButton
        '
        Me.AddFavouriteToolStripButton.Image = My.Resources.Resources.Star
        Me.AddFavouriteToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AddFavouriteToolStripButton.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
        Me.AddFavouriteToolStripButton.Name = "AddFavouriteToolStripButton"
        Me.AddFavouriteToolStripButton.Size = New System.Drawing.Size(49, 22)
        Me.AddFavouriteToolStripButton.Text = "Add"
        Me.AddFavouriteToolStripButton.ToolTipText = "Add a Favourite Command / Script"
        '
        'EditFavouriteToolStripButton
        '
        Me.EditFavouriteToolStripButton.Enabled = False
        Me.EditFavouriteToolStripButton.Image = CType(resources.GetObject("EditFavouriteToolStripButton.Image"), System.Drawing.Image)
        Me.EditFavouriteToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EditFavouriteToolStripButton.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
        Me.EditFavouriteToolStripButton.Name = "EditFavouriteToolStripButton"
        Me.EditFavouriteToolStripButton.Size = New System.Drawing.Size(47, 22)
        Me.EditFavouriteToolStripButton.Text = "Edit"
        Me.EditFavouriteToolStripButton.ToolTipText = "Edit Selected Favourite"
        '
        'DeleteFavouriteToolStripButton
        '
        Me.DeleteFavouriteToolStripButton.Enabled = False
        Me.DeleteFavouriteToolStripButton.Image = My.Resources.Resources._stop
        Me.DeleteFavouriteToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DeleteFavouriteToolStripButton.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
        Me.DeleteFavouriteToolStripButton.Name = "DeleteFavouriteToolStripButton"
        Me.DeleteFavouriteToolStripButton.Size = New System.Drawing.Size(60, 22)
        Me.DeleteFavouriteToolStripButton.Text = "Delete"
        Me.DeleteFavouriteToolStripButton.ToolTipText = "Delete Selected Favourite"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'ClearFavouritesToolStripButton
        '
        Me.ClearFavouritesToolStripButton.Enabled = False
        Me.ClearFavouritesToolStripButton.Image = My.Resources.Resources.X_mark
        Me.ClearFavouritesToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ClearFavouritesToolStripButton.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
        Me.ClearFavouritesToolStripButton.Name = "ClearFavouritesToolStripButton"
        Me.ClearFavouritesToolStripButton.Size = New System.Drawing.Size(71, 22)
        Me.ClearFavouritesToolStripButton.Text = "Clear All"
        Me.ClearFavouritesToolStripButton.ToolTipText = "Clear All Listed Favourite Items"
        '
        'FavouritesListView
        '
        Me.FavouritesListView.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.FavouritesListView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FavouritesListView.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.FavouritesListView.FullRowSelect = True
        Me.FavouritesListView.GridLines = True
        Me.FavouritesListView.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.FavouritesListView.HideSelection = False
        Me.FavouritesListView.Location = New System.Drawing.Point(0, 26)
        Me.FavouritesListView.Margin = New System.Windows.Forms.Padding(0)
        Me.FavouritesListView.Name = "FavouritesListView"
        Me.FavouritesListView.ShowItemToolTips = True
        Me.FavouritesListView.Size = New System.Drawing.Size(791, 286)
        Me.FavouritesListView.Sorting = System.Windows.Forms.SortOrder.Descending
        Me.FavouritesListView.TabIndex = 1
        Me.FavouritesListView.UseCompatibleStateImageBehavior = False
        Me.FavouritesListView.View = System.Windows.Forms.View.Details
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.TableLayoutPanel1)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Margin = New System.Windows.Forms.Padding(1)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(791, 304)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = " Command Search "
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.SearchListView, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.SearchTabToolStrip, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(791, 304)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'SearchListView
        '
        Me.SearchListView.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.SearchListView.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.SearchListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2})
        Me.SearchListView.ContextMenuStrip = Me.SearchListviewContextMenuStrip
        Me.SearchListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SearchListView.FullRowSelect = True
        Me.SearchListView.GridLines = True
        Me.SearchListView.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.SearchListView.HideSelection = False
        Me.SearchListView.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem10, ListViewItem11, ListViewItem12})
        Me.SearchListView.Location = New System.Drawing.Point(0, 26)
        Me.SearchListView.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.SearchListView.MultiSelect = False
        Me.SearchListView.Name = "SearchListView"
        Me.TableLayoutPanel1.SetRowSpan(Me.SearchListView, 2)
        Me.SearchListView.ShowGroups = False
        Me.SearchListView.ShowItemToolTips = True
        Me.SearchListView.Size = New System.Drawing.Size(791, 286)
        Me.SearchListView.TabIndex = 0
        Me.SearchListView.UseCompatibleStateImageBehavior = False
        Me.SearchListView.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Find the Tools you need to complete a task using the following Search Tips:"
        Me.ColumnHeader2.Width = 900
        '
        'SearchListviewContextMenuStrip
        '
        Me.SearchListviewContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowCommandToolStripMenuItem})
        Me.SearchListviewContextMenuStrip.Name = "SearchListviewContextMenuStrip"
        Me.SearchListviewContextMenuStrip.ShowImageMargin = False
        Me.SearchListviewContextMenuStrip.Size = New System.Drawing.Size(139, 26)
        '
        'ShowCommandToolStripMenuItem
        '
        Me.ShowCommandToolStripMenuItem.Name = "ShowCommandToolStripMenuItem"
        Me.ShowCommandToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.ShowCommandToolStripMenuItem.Text = "Show Command"
        '
        'SearchTabToolStrip
        '
        Me.SearchTabToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.SearchTabToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SearchCategoryToolStripDropDownButton, Me.ToolStripSeparator7, Me.SearchToolStripTextBox, Me.SearchToolStripButton, Me.ToolStripSeparator3, Me.ShowCommandToolStripButton, Me.ToolStripSeparator4, Me.ToolStripLabel1, Me.MaximumDisplayToolStripTextBox, Me.ToolStripSeparator6, Me.CancelSearchToolStripButton, Me.SearchResultToolStripLabel, Me.SearchToolStripGif, Me.HelpToolStripButton})
        Me.SearchTabToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.SearchTabToolStrip.Name = "SearchTabToolStrip"
        Me.SearchTabToolStrip.Padding = New System.Windows.Forms.Padding(0, 1, 1, 0)
        Me.SearchTabToolStrip.Size = New System.Drawing.Size(791, 25)
        Me.SearchTabToolStrip.TabIndex = 1
        Me.SearchTabToolStrip.Text = "ToolStrip1"
        '
        'SearchCategoryToolStripDropDownButton
        '
        Me.SearchCategoryToolStripDropDownButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.SearchCategoryToolStripDropDownButton.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.SearchCategoryToolStripDropDownButton.Image = CType(resources.GetObject("SearchCategoryToolStripDropDownButton.Image"), System.Drawing.Image)
        Me.SearchCategoryToolStripDropDownButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SearchCategoryToolStripDropDownButton.Name = "SearchCategoryToolStripDropDownButton"
        Me.SearchCategoryToolStripDropDownButton.Size = New System.Drawing.Size(68, 21)
        Me.SearchCategoryToolStripDropDownButton.Text = "Category"
        Me.SearchCategoryToolStripDropDownButton.ToolTipText = "Category of Command to Search For"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 24)
        '
        'SearchToolStripTextBox
        '
        Me.SearchToolStripTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.SearchToolStripTextBox.Margin = New System.Windows.Forms.Padding(3, 0, 1, 0)
        Me.SearchToolStripTextBox.MaxLength = 100
        Me.SearchToolStripTextBox.Name = "SearchToolStripTextBox"
        Me.SearchToolStripTextBox.Size = New System.Drawing.Size(150, 24)
        Me.SearchToolStripTextBox.ToolTipText = "Enter your search Keywords. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "For best and quick results, restrict your keywords to three or less." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Examples: ""add user account""," & _
            " ""list domain controllers"", ""show network statistics""" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'SearchToolStripButton
        '
        Me.SearchToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.SearchToolStripButton.Enabled = False
        Me.SearchToolStripButton.Image = CType(resources.GetObject("SearchToolStripButton.Image"), System.Drawing.Image)
        Me.SearchToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SearchToolStripButton.Name = "SearchToolStripButton"
        Me.SearchToolStripButton.Size = New System.Drawing.Size(49, 21)
        Me.SearchToolStripButton.Text = "Search "
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 24)
        '
        'ShowCommandToolStripButton
        '
        Me.ShowCommandToolStripButton.Enabled = False
        Me.ShowCommandToolStripButton.ForeColor = System.Drawing.Color.Red
        Me.ShowCommandToolStripButton.Image = My.Resources.Resources.dark_green_arrow
        Me.ShowCommandToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ShowCommandToolStripButton.Name = "ShowCommandToolStripButton"
        Me.ShowCommandToolStripButton.Size = New System.Drawing.Size(56, 21)
        Me.ShowCommandToolStripButton.Text = "Show"
        Me.ShowCommandToolStripButton.ToolTipText = "Go to the selected Command in the Builder Tab"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 24)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(48, 21)
        Me.ToolStripLabel1.Text = "Display:"
        Me.ToolStripLabel1.ToolTipText = "Maximum Number of Results to Display"
        '
        'MaximumDisplayToolStripTextBox
        '
        Me.MaximumDisplayToolStripTextBox.AcceptsTab = True
        Me.MaximumDisplayToolStripTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.MaximumDisplayToolStripTextBox.MaxLength = 3
        Me.MaximumDisplayToolStripTextBox.Name = "MaximumDisplayToolStripTextBox"
        Me.MaximumDisplayToolStripTextBox.Size = New System.Drawing.Size(25, 24)
        Me.MaximumDisplayToolStripTextBox.Text = "100"
        Me.MaximumDisplayToolStripTextBox.ToolTipText = "Maximum Number of Results to Display (for Next Search)"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Margin = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 24)
        '
        'CancelSearchToolStripButton
        '
        Me.CancelSearchToolStripButton.Image = My.Resources.Resources._stop
        Me.CancelSearchToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CancelSearchToolStripButton.Margin = New System.Windows.Forms.Padding(20, 1, 0, 2)
        Me.CancelSearchToolStripButton.Name = "CancelSearchToolStripButton"
        Me.CancelSearchToolStripButton.Size = New System.Drawing.Size(63, 21)
        Me.CancelSearchToolStripButton.Text = "Cancel"
        Me.CancelSearchToolStripButton.ToolTipText = "Cancel Search"
        Me.CancelSearchToolStripButton.Visible = False
        '
        'SearchResultToolStripLabel
        '
        Me.SearchResultToolStripLabel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.SearchResultToolStripLabel.ForeColor = System.Drawing.Color.DarkBlue
        Me.SearchResultToolStripLabel.Margin = New System.Windows.Forms.Padding(20, 1, 0, 2)
        Me.SearchResultToolStripLabel.Name = "SearchResultToolStripLabel"
        Me.SearchResultToolStripLabel.Size = New System.Drawing.Size(0, 21)
        '
        'SearchToolStripGif
        '
        Me.SearchToolStripGif.Image = CType(resources.GetObject("SearchToolStripGif.Image"), System.Drawing.Image)
        Me.SearchToolStripGif.Name = "SearchToolStripGif"
        Me.SearchToolStripGif.Size = New System.Drawing.Size(16, 21)
        Me.SearchToolStripGif.Visible = False
        '
        'HelpToolStripButton
        '
        Me.HelpToolStripButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolStripButton.Image = CType(resources.GetObject("HelpToolStripButton.Image"), System.Drawing.Image)
        Me.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        Me.HelpToolStripButton.Size = New System.Drawing.Size(23, 21)
        Me.HelpToolStripButton.Text = "He&lp"
        Me.HelpToolStripButton.ToolTipText = "Search Tips"
        '
        'AutocompleteListBox
        '
        Me.AutocompleteListBox.BackColor = System.Drawing.Color.White
        Me.AutocompleteListBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AutocompleteListBox.CausesValidation = False
        Me.AutocompleteListBox.ForeColor = System.Drawing.Color.Black
        Me.AutocompleteListBox.HorizontalScrollbar = True
        Me.AutocompleteListBox.Items.AddRange(New Object() {"one", "two ", "three", "four", "five", "six", "seven", "eight", "nine ", "ten", "eleven", "twelve", "thirteen", "fourteen", "fifteen"})
        Me.AutocompleteListBox.Location = New System.Drawing.Point(564, 285)
        Me.AutocompleteListBox.Name = "AutocompleteListBox"
        Me.AutocompleteListBox.Size = New System.Drawing.Size(218, 15)
        Me.AutocompleteListBox.TabIndex = 1069
        Me.AutocompleteListBox.TabStop = False
        Me.AutocompleteListBox.Visible = False
        '
        'ExecutionTracingTextBox2
        '
        Me.ExecutionTracingTextBox2.Location = New System.Drawing.Point(0, 380)
        Me.ExecutionTracingTextBox2.Multiline = True
        Me.ExecutionTracingTextBox2.Name = "ExecutionTracingTextBox2"
        Me.ExecutionTracingTextBox2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ExecutionTracingTextBox2.Size = New System.Drawing.Size(791, 150)
        Me.ExecutionTracingTextBox2.TabIndex = 1066
        Me.ExecutionTracingTextBox2.TabStop = False
        Me.ExecutionTracingTextBox2.Visible = False
        '
        'BackForwardNavigationListBox
        '
        Me.BackForwardNavigationListBox.BackColor = System.Drawing.SystemColors.Window
        Me.BackForwardNavigationListBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BackForwardNavigationListBox.CausesValidation = False
        Me.BackForwardNavigationListBox.HorizontalScrollbar = True
        Me.BackForwardNavigationListBox.IntegralHeight = False
        Me.BackForwardNavigationListBox.Items.AddRange(New Object() {"one", "two ", "three", "four", "five", "six", "seven", "eight", "nine ", "ten", "eleven", "twelve", "thirteen", "fourteen", "fifteen"})
        Me.BackForwardNavigationListBox.Location = New System.Drawing.Point(274, -50)
        Me.BackForwardNavigationListBox.MinimumSize = New System.Drawing.Size(0, 53)
        Me.BackForwardNavigationListBox.Name = "BackForwardNavigationListBox"
        Me.BackForwardNavigationListBox.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.BackForwardNavigationListBox.Size = New System.Drawing.Size(368, 58)
        Me.BackForwardNavigationListBox.TabIndex = 1073
        Me.BackForwardNavigationListBox.TabStop = False
        Me.BackForwardNavigationListBox.Visible = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Multiselect = True
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.Description = "Select a Folder"
        '
        'BufferTextBox1
        '
        Me.BufferTextBox1.Font = New System.Drawing.Font("Lucida Console", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BufferTextBox1.ForeColor = System.Drawing.Color.White
        Me.BufferTextBox1.Location = New System.Drawing.Point(20, 80)
        Me.BufferTextBox1.Multiline = True
        Me.BufferTextBox1.Name = "BufferTextBox1"
        Me.BufferTextBox1.Size = New System.Drawing.Size(732, 160)
        Me.BufferTextBox1.TabIndex = 1
        Me.BufferTextBox1.TabStop = False
        '
        'InterfaceBottomStatusStrip
        '
        Me.InterfaceBottomStatusStrip.AllowMerge = False
        Me.InterfaceBottomStatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UserLabel, Me.CurrentUserStatusBox, Me.ExecutionsLabel, Me.TotalExecutionsStatus, Me.CapslockStatusLabel, Me.NumlockToolStripStatusLabel})
        Me.InterfaceBottomStatusStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.InterfaceBottomStatusStrip.Location = New System.Drawing.Point(0, 375)
        Me.InterfaceBottomStatusStrip.Name = "InterfaceBottomStatusStrip"
        Me.InterfaceBottomStatusStrip.Size = New System.Drawing.Size(791, 22)
        Me.InterfaceBottomStatusStrip.TabIndex = 3
        '
        'UserLabel
        '
        Me.UserLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UserLabel.Name = "UserLabel"
        Me.UserLabel.Size = New System.Drawing.Size(39, 17)
        Me.UserLabel.Text = "User :"
        '
        'CurrentUserStatusBox
        '
        Me.CurrentUserStatusBox.MergeIndex = 2
        Me.CurrentUserStatusBox.Name = "CurrentUserStatusBox"
        Me.CurrentUserStatusBox.Size = New System.Drawing.Size(121, 17)
        Me.CurrentUserStatusBox.Text = "ToolStripStatusLabel1"
        '
        'ExecutionsLabel
        '
        Me.ExecutionsLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExecutionsLabel.Margin = New System.Windows.Forms.Padding(30, 3, 0, 2)
        Me.ExecutionsLabel.Name = "ExecutionsLabel"
        Me.ExecutionsLabel.Size = New System.Drawing.Size(74, 17)
        Me.ExecutionsLabel.Text = "Executions :"
        '
        'TotalExecutionsStatus
        '
        Me.TotalExecutionsStatus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TotalExecutionsStatus.Name = "TotalExecutionsStatus"
        Me.TotalExecutionsStatus.Size = New System.Drawing.Size(26, 17)
        Me.TotalExecutionsStatus.Text = "text"
        Me.TotalExecutionsStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CapslockStatusLabel
        '
        Me.CapslockStatusLabel.AutoSize = False
        Me.CapslockStatusLabel.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.CapslockStatusLabel.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenInner
        Me.CapslockStatusLabel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.CapslockStatusLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CapslockStatusLabel.ForeColor = System.Drawing.Color.DarkRed
        Me.CapslockStatusLabel.Margin = New System.Windows.Forms.Padding(100, 3, 0, 2)
        Me.CapslockStatusLabel.Name = "CapslockStatusLabel"
        Me.CapslockStatusLabel.Size = New System.Drawing.Size(40, 17)
        Me.CapslockStatusLabel.Text = "Caps"
        Me.CapslockStatusLabel.ToolTipText = "Caps Lock"
        '
        'NumlockToolStripStatusLabel
        '
        Me.NumlockToolStripStatusLabel.AutoSize = False
        Me.NumlockToolStripStatusLabel.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.NumlockToolStripStatusLabel.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenInner
        Me.NumlockToolStripStatusLabel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NumlockToolStripStatusLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumlockToolStripStatusLabel.ForeColor = System.Drawing.Color.DarkRed
        Me.NumlockToolStripStatusLabel.Margin = New System.Windows.Forms.Padding(20, 3, 0, 2)
        Me.NumlockToolStripStatusLabel.Name = "NumlockToolStripStatusLabel"
        Me.NumlockToolStripStatusLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NumlockToolStripStatusLabel.Size = New System.Drawing.Size(40, 17)
        Me.NumlockToolStripStatusLabel.Text = "Num"
        Me.NumlockToolStripStatusLabel.ToolTipText = "Num Lock"
        '
        'ExecuteScriptMenuItem
        '
        Me.ExecuteScriptMenuItem.Index = 0
        Me.ExecuteScriptMenuItem.Text = "Execute script/batchfile"
        '
        'RunAsMenuItem
        '
        Me.RunAsMenuItem.Index = 1
        Me.RunAsMenuItem.Text = "Run As..."
        Me.RunAsMenuItem.Visible = False
        '
        'ExitMenuItem
        '
        Me.ExitMenuItem.Index = 2
        Me.ExitMenuItem.Text = "Exit"
        '
        'FileMenuItem
        '
        Me.FileMenuItem.Index = 0
        Me.FileMenuItem.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ExecuteScriptMenuItem, Me.RunAsMenuItem, Me.ExitMenuItem})
        Me.FileMenuItem.Text = "File"
        '
        'CutMenuItem
        '
        Me.CutMenuItem.Enabled = False
        Me.CutMenuItem.Index = 0
        Me.CutMenuItem.Text = "Cut                     Ctrl+X"
        '
        'CopyMenuItem
        '
        Me.CopyMenuItem.Enabled = False
        Me.CopyMenuItem.Index = 1
        Me.CopyMenuItem.Text = "Copy                  Ctrl+C"
        '
        'PasteMenuItem
        '
        Me.PasteMenuItem.Enabled = False
        Me.PasteMenuItem.Index = 2
        Me.PasteMenuItem.Text = "Paste                 Ctrl+V"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 3
        Me.MenuItem14.Text = "-"
        '
        'PreferencesMenuItem
        '
        Me.PreferencesMenuItem.Index = 4
        Me.PreferencesMenuItem.Text = "Preferences"
        '
        'EditMenuItem
        '
        Me.EditMenuItem.Index = 1
        Me.EditMenuItem.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.CutMenuItem, Me.CopyMenuItem, Me.PasteMenuItem, Me.MenuItem14, Me.PreferencesMenuItem})
        Me.EditMenuItem.Text = "Edit"
        '
        'DSMenu
        '
        Me.DSMenu.Index = 0
        Me.DSMenu.Text = "Active Directory"
        '
        'DiskDataMenuItem
        '
        Me.DiskDataMenuItem.Index = 2
        Me.DiskDataMenuItem.Text = "Disk / Data"
        '
        'InternetMenuItem
        '
        Me.InternetMenuItem.Index = 5
        Me.InternetMenuItem.Text = "Internet"
        '
        'NetworkMenuItem
        '
        Me.NetworkMenuItem.Index = 6
        Me.NetworkMenuItem.Text = "Network"
        '
        'ProcessServiceMenuItem
        '
        Me.ProcessServiceMenuItem.Index = 9
        Me.ProcessServiceMenuItem.Text = "Process / Service"
        '
        'SecurityMenuItem
        '
        Me.SecurityMenuItem.Index = 10
        Me.SecurityMenuItem.Text = "Security"
        '
        'SystemMenuItem
        '
        Me.SystemMenuItem.Index = 11
        Me.SystemMenuItem.Text = "System"
        '
        'CommandsMenuItem
        '
        Me.CommandsMenuItem.Index = 2
        Me.CommandsMenuItem.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.DSMenu, Me.MenuItem2, Me.DiskDataMenuItem, Me.FileAndFolderMenuItem, Me.MenuItem1, Me.InternetMenuItem, Me.NetworkMenuItem, Me.MenuItem3, Me.MenuItem4, Me.ProcessServiceMenuItem, Me.SecurityMenuItem, Me.SystemMenuItem})
        Me.CommandsMenuItem.Text = "Commands"
        Me.CommandsMenuItem.Visible = False
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "Availability / Scalability"
        '
        'FileAndFolderMenuItem
        '
        Me.FileAndFolderMenuItem.Index = 3
        Me.FileAndFolderMenuItem.Text = "File / Folder"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 4
        Me.MenuItem1.Text = "Hardware"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 7
        Me.MenuItem3.Text = "Performance Monitoring"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 8
        Me.MenuItem4.Text = "Printer / Fax"
        '
        'AboutMenuItem
        '
        Me.AboutMenuItem.Index = 0
        Me.AboutMenuItem.Text = "About"
        '
        'HelpSubMenuItem
        '
        Me.HelpSubMenuItem.Index = 1
        Me.HelpSubMenuItem.Text = "Administrator Help"
        '
        'UpdateSubMenuItem
        '
        Me.UpdateSubMenuItem.Index = 3
        Me.UpdateSubMenuItem.Text = "Check for updates"
        Me.UpdateSubMenuItem.Visible = False
        '
        'HomepageSubMenuItem
        '
        Me.HomepageSubMenuItem.Index = 4
        Me.HomepageSubMenuItem.Text = "Go to vellaren.com"
        Me.HomepageSubMenuItem.Visible = False
        '
        'SupportSubMenuItem
        '
        Me.SupportSubMenuItem.Index = 5
        Me.SupportSubMenuItem.Text = "Online support"
        Me.SupportSubMenuItem.Visible = False
        '
        'HelpMenuItem
        '
        Me.HelpMenuItem.Index = 3
        Me.HelpMenuItem.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.AboutMenuItem, Me.HelpSubMenuItem, Me.UnlockCXMenuItem, Me.UpdateSubMenuItem, Me.HomepageSubMenuItem, Me.SupportSubMenuItem})
        Me.HelpMenuItem.Text = "Help"
        '
        'UnlockCXMenuItem
        '
        Me.UnlockCXMenuItem.Index = 2
        Me.UnlockCXMenuItem.Text = "Unlock VellaRen"
        Me.UnlockCXMenuItem.Visible = False
        '
        'MainMenu
        '
        Me.MainMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.FileMenuItem, Me.EditMenuItem, Me.CommandsMenuItem, Me.HelpMenuItem})
        Me.MainMenu.Tag = "Mainmenu"
        '
        'Timer1
        '
        Me.Timer1.Interval = 600
        '
        'PictureBox
        '
        Me.PictureBox.BackColor = System.Drawing.Color.DodgerBlue
        Me.PictureBox.Location = New System.Drawing.Point(271, -52)
        Me.PictureBox.Name = "PictureBox"
        Me.PictureBox.Size = New System.Drawing.Size(374, 64)
        Me.PictureBox.TabIndex = 1078
        Me.PictureBox.TabStop = False
        '
        'DictionaryBindingSource
        '
        Me.DictionaryBindingSource.DataMember = "Dictionary"
        Me.DictionaryBindingSource.DataSource = Me.SearchDictDataSet
        '
        'SearchDictDataSet
        '
        Me.SearchDictDataSet.DataSetName = "SearchDictDataSet"
        Me.SearchDictDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'DictionaryTableAdapter
        '
        Me.DictionaryTableAdapter.ClearBeforeFill = True
        '
        'Form1
        '
        Me.AccessibleName = "Administrator Main Window"
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(791, 397)
        Me.Controls.Add(Me.BackForwardNavigationListBox)
        Me.Controls.Add(Me.AutocompleteListBox)
        Me.Controls.Add(Me.ExecutionTracingTextBox2)
        Me.Controls.Add(Me.PictureBox)
        Me.Controls.Add(Me.InterfaceTableLayoutPanel)
        Me.Controls.Add(Me.InterfaceBottomStatusStrip)
        Me.Controls.Add(Me.BufferTextBox1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(807, 600)
        Me.Menu = Me.MainMenu
        Me.MinimumSize = New System.Drawing.Size(807, 435)
        Me.Name = "Form1"
        Me.ShowIcon = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "Administrator"
        Me.CommandBoxContextMenu.ResumeLayout(False)
        Me.InterfaceTableLayoutPanel.ResumeLayout(False)
        Me.MainTabControl.ResumeLayout(False)
        Me.BuilderTabPage.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.BuilderTabToolStrip.ResumeLayout(False)
        Me.BuilderTabToolStrip.PerformLayout()
        Me.ListviewsPanel.ResumeLayout(False)
        Me.ListviewsPanel.PerformLayout()
        Me.CommandsListView1GroupBox.ResumeLayout(False)
        Me.CommandsListView2GroupBox.ResumeLayout(False)
        Me.CommandsListView6GroupBox.ResumeLayout(False)
        Me.CommandsListView5GroupBox.ResumeLayout(False)
        Me.CommandsListView3GroupBox.ResumeLayout(False)
        Me.LastCommandsListViewGroupBox.ResumeLayout(False)
        Me.LastListviewContextMenuStrip.ResumeLayout(False)
        Me.MultiInputTextGroupBox.ResumeLayout(False)
        Me.MultiInputTextGroupBox.PerformLayout()
        Me.MultiInputTextContextMenuStrip.ResumeLayout(False)
        Me.ComboBox1GroupBox.ResumeLayout(False)
        Me.InputCheckGroupBox.ResumeLayout(False)
        Me.CommandsListView4GroupBox.ResumeLayout(False)
        CType(Me.BG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DummyGroupBox.ResumeLayout(False)
        Me.DummyGroupBox.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.HistoryContextMenuStrip.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.FavouritesToolStrip.ResumeLayout(False)
        Me.FavouritesToolStrip.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.SearchListviewContextMenuStrip.ResumeLayout(False)
        Me.SearchTabToolStrip.ResumeLayout(False)
        Me.SearchTabToolStrip.PerformLayout()
        Me.InterfaceBottomStatusStrip.ResumeLayout(False)
        Me.InterfaceBottomStatusStrip.PerformLayout()
        CType(Me.PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DictionaryBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchDictDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
