Option Compare Text

Imports System.Timers
Imports System.Deployment.Application
Imports System.Xml, System.IO
Imports System.Threading.Thread
Imports System.Management

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend lets any code in the same assembly reach these controls. WithEvents ties every
    ''' Handles clause naming a field to whatever object the field holds, so assigning a new
    ''' instance detaches the handlers from the old one and attaches them to the new one.
    ''' </summary>
    Friend WithEvents MultiInputTextContextMenuStrip As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' CutToolStripMenuItem and the three items after it are ToolStripMenuItem objects, so they can
    ''' sit only on a ToolStrip-based menu such as a ContextMenuStrip, never on the classic
    ''' MainMenu.
    ''' </summary>
    Friend WithEvents CutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BG As System.Windows.Forms.PictureBox
    Friend WithEvents ExecutionTracingTextBox2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' LastListviewContextMenuStrip opens only for a control whose ContextMenuStrip property is set
    ''' to it. Its items raise their own Click events, separate from any event of that control.
    ''' </summary>
    Friend WithEvents LastListviewContextMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ClearSelected As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearAllCheckboxesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' CommandBoxContextMenu is a ContextMenuStrip despite its name, so its items are
    ''' ToolStripMenuItem objects and not classic MenuItem ones.
    ''' </summary>
    Friend WithEvents CommandBoxContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CommandBoxCopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ToolStripMenuItem keeps a Checked state, so one item can act as an on/off setting. Whether
    ''' a click flips that state depends on its CheckOnClick property.
    ''' </summary>
    Friend WithEvents AutomaticQuoteMarksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutocompleteListBox As System.Windows.Forms.ListBox
    ''' <summary>
    ''' CommandBox is a RichTextBox, not a TextBox. Code that reads or sets its contents works
    ''' through the Text and selection members of RichTextBox.
    ''' </summary>
    Friend WithEvents CommandBox As System.Windows.Forms.RichTextBox
    ''' <summary>
    ''' MultiInputText is a plain TextBox, unlike the RichTextBox CommandBox, so it has no rich-text
    ''' formatting members.
    ''' </summary>
    Friend WithEvents MultiInputText As System.Windows.Forms.TextBox
    Friend WithEvents InputCheckGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents InputCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents CommandsListView1GroupBox As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Each of the six command ListView fields raises its own events, so a handler meant for all of
    ''' them must name each one in its Handles clause.
    ''' </summary>
    Friend WithEvents CommandsListView1 As System.Windows.Forms.ListView
    Friend WithEvents CommandsListView3GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents CommandsListView3 As System.Windows.Forms.ListView
    Friend WithEvents CommandsListView2GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents CommandsListView2 As System.Windows.Forms.ListView
    Friend WithEvents LastCommandsListViewGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox1GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents MultiInputTextGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents BrowseButton As System.Windows.Forms.Button
    ''' <summary>
    ''' OpenFileDialog1 and SaveFileDialog1 report the choice through the DialogResult that
    ''' ShowDialog returns. FileName should be read only after that result is OK.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' FolderBrowserDialog1 gives the chosen folder in SelectedPath, and only after ShowDialog
    ''' returns OK.
    ''' </summary>
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents CommandsListView4GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents CommandsListView4 As System.Windows.Forms.ListView
    Friend WithEvents CommandsListView5GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents CommandsListView5 As System.Windows.Forms.ListView
    Friend WithEvents CommandsListView6GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents CommandsListView6 As System.Windows.Forms.ListView
    Friend WithEvents BufferTextBox1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' ExecuteScriptMenuItem through HelpMenuItem are classic MenuItem objects that raise Click.
    ''' The menu bar shows them only through the MainMenu that holds them.
    ''' </summary>
    Friend WithEvents ExecuteScriptMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents RunAsMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents ExitMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents FileMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents CutMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents CopyMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents PasteMenuItem As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' MenuItem14 is a classic MenuItem like its neighbours. Code reaches it only by this name.
    ''' </summary>
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents PreferencesMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents EditMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents DSMenu As System.Windows.Forms.MenuItem
    Friend WithEvents DiskDataMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents InternetMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents NetworkMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents ProcessServiceMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents SecurityMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents SystemMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents CommandsMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents AboutMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents HelpSubMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents UpdateSubMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents HomepageSubMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents SupportSubMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents HelpMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents SearchListviewContextMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ShowCommandToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A TableLayoutPanel places each child in a row and column cell. Changing its row or column
    ''' styles moves every control it holds.
    ''' </summary>
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents SearchTabToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents SearchToolStripTextBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents SearchToolStripButton As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Separators draw a line between neighbouring ToolStrip items and take part in no handler.
    ''' </summary>
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ShowCommandToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' This is a text box, so any display limit read from it arrives as a string. Empty or
    ''' non-numeric input has to be handled before it is used as a count.
    ''' </summary>
    Friend WithEvents MaximumDisplayToolStripTextBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents SearchResultToolStripLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' The entries of a ToolStripDropDownButton live in its DropDownItems collection. A click on
    ''' any entry raises DropDownItemClicked on the button itself, and that event carries the
    ''' clicked item.
    ''' </summary>
    Friend WithEvents SearchCategoryToolStripDropDownButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    ''' <summary>
    ''' Each ToolStripButton on these strips raises its own Click. The buttons share no state unless
    ''' handler code gives them some.
    ''' </summary>
    Friend WithEvents ExecHistoryExecuteToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ExecHistoryShowCmdToolStripButton As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' ExecutionHistoryCommandTextBox is a RichTextBox even though its name ends in TextBox.
    ''' </summary>
    Friend WithEvents ExecutionHistoryCommandTextBox As System.Windows.Forms.RichTextBox
    Friend WithEvents ExecHistoryCopyToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ExecHistoryClearToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents CancelSearchToolStripButton As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' A BindingSource sits between a data source and the controls bound to it. It tracks a current
    ''' row, and its Filter and Sort settings change which rows those controls see.
    ''' </summary>
    Friend WithEvents SearchDictDataSetBindingSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' IDDataGridViewTextBoxColumn and the seven columns after it show each row's value as text. A
    ''' column appears only after it is added to the Columns collection of a DataGridView.
    ''' </summary>
    Friend WithEvents IDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WordDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents POSDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PluralDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PastTenseDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PresentParticipleDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PastParticipleDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RdPersonPresentSingularDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A ColumnHeader sets the title and width of one column of a ListView in Details view.
    ''' </summary>
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' The VellaRen namespace qualification fixes which typed data set and table adapter these
    ''' fields refer to, independent of the cxComConnect namespaces imported at the top of the file.
    ''' </summary>
    Friend WithEvents SearchDictDataSet As VellaRen.SearchDictDataSet
    Friend WithEvents DictionaryBindingSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' A typed table adapter moves rows between the database and one table of SearchDictDataSet.
    ''' Bound controls show rows only after those rows are loaded into that table.
    ''' </summary>
    Friend WithEvents DictionaryTableAdapter As VellaRen.SearchDictDataSetTableAdapters.DictionaryTableAdapter
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents FavouritesToolStrip As System.Windows.Forms.ToolStrip
    ''' <summary>
    ''' FavouritesCategoryToolStripDropDownButton works like SearchCategoryToolStripDropDownButton:
    ''' its entries sit in DropDownItems and report clicks through DropDownItemClicked.
    ''' </summary>
    Friend WithEvents FavouritesCategoryToolStripDropDownButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ExecuteFavouriteToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents DeleteFavouriteToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents EditFavouriteToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ClearFavouritesToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents AddToFavouritesToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AddFavouriteToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' A Panel only groups and clips the controls it holds, so moving or hiding ListviewsPanel
    ''' moves or hides all of them together.
    ''' </summary>
    Friend WithEvents ListviewsPanel As System.Windows.Forms.Panel
    ''' <summary>
    ''' A TabPage is shown only after it is added to the TabPages collection of a TabControl.
    ''' </summary>
    Friend WithEvents BuilderTabPage As System.Windows.Forms.TabPage
    ''' <summary>
    ''' SelectedIndex of ComboBox1 is -1 while no entry is selected, so code that indexes its Items
    ''' with that value has to check for -1 first.
    ''' </summary>
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' SearchToolStripGif is a ToolStripLabel, so it is not focusable and any picture comes from
    ''' its Image property.
    ''' </summary>
    Friend WithEvents SearchToolStripGif As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' Like ExecutionTracingTimer, this is the UI-thread Windows Forms timer, not the System.Timers
    ''' one. Its Tick is delayed whenever the UI thread is blocked.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    ''' <summary>
    ''' UnlockCXMenuItem is a classic MenuItem, so its Click handler runs on the UI thread.
    ''' </summary>
    Friend WithEvents UnlockCXMenuItem As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' MainMenu is the classic menu bar that owns the MenuItem fields above. It is separate from
    ''' the ToolStrip-based menus and context strips on this form.
    ''' </summary>
    Friend WithEvents MainMenu As System.Windows.Forms.MainMenu

#End Region

End Class
