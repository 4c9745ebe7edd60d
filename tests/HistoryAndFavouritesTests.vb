Imports VellaRen.Declarations
Imports VellaRen.Core_Functions

''' <summary>
''' Execution history and favourites, driven through the main form's toolbars and lists as the
''' user drives them. The add/edit dialog is modal: its fields are filled and OK is pressed from
''' a call posted to the form before the dialog opens, so it runs inside the dialog's loop.
''' </summary>
Public Class HistoryAndFavouritesTests

    <Fact>
    Public Sub ThreeExecutedCommandsAreListedShownAndRunAgainFromHistory()
        Dim form_ = MainForm
        Dim rows_ = form_.ExecutionHistoryListView.Items
        OpenAttrib()
        For Each path_ In {"c:\h1.txt", "c:\h2.txt", "c:\h3.txt"}
            Execute(path_)
        Next
        Assert.Equal({"Attrib c:\h3.txt", "Attrib c:\h2.txt", "Attrib c:\h1.txt"}, {rows_(0).Text.Trim(), rows_(1).Text.Trim(), rows_(2).Text.Trim()})

        ' Show puts the oldest of the three back into the builder, its path in the text box.
        ShowRow(2)
        Assert.Equal(0, form_.MainTabControl.SelectedIndex)
        Assert.Equal("Attrib c:\h1.txt", form_.CommandBox.Text.Trim())
        Assert.Equal("c:\h1.txt", form_.MultiInputText.Text)

        ' Execute runs the selected entry again, as do double-click and Enter through
        ' ExecuteCMDForHistoryListView; no row is added.
        Dim count_ = rows_.Count
        Dim remaining_ = CInt(form_.TotalExecutionsStatus.Text)
        SelectRow(1)
        form_.ExecHistoryExecuteToolStripButton.PerformClick()
        Assert.Equal("Attrib c:\h2.txt", form_.ExecutionHistoryCommandTextBox.Text.Trim())
        ExecuteCMDForHistoryListView()
        Assert.Equal(remaining_ - 2, CInt(form_.TotalExecutionsStatus.Text))
        Assert.Equal(count_, rows_.Count)
    End Sub

    <Fact>
    Public Sub HistoryRowsStayInStepWithTheirEntriesThroughClearRepeatsAndDepth()
        Dim form_ = MainForm
        Dim rows_ = form_.ExecutionHistoryListView.Items
        Dim depth_ = Settings_.ExecutionHistoryDepth
        OpenAttrib()
        Try
            ' After Clear the list is empty and its buttons are off.
            Execute("c:\r1.txt")
            form_.MainTabControl.SelectedIndex = 1
            form_.ExecHistoryClearToolStripButton.PerformClick()
            Assert.Equal(0, rows_.Count)
            Assert.False(form_.ExecHistoryExecuteToolStripButton.Enabled Or form_.ExecHistoryShowCmdToolStripButton.Enabled Or form_.ExecHistoryCopyToolStripButton1.Enabled)

            ' The newest command before the clear is listed again, but the same command twice in
            ' a row is listed once.
            Execute("c:\r1.txt")
            Execute("c:\r1.txt")
            Assert.Equal(1, rows_.Count)

            ' The list holds ExecutionHistoryDepth rows, and each row still shows its own entry.
            Settings_.ExecutionHistoryDepth = 2
            Execute("c:\r2.txt")
            Execute("c:\r3.txt")
            Assert.Equal({"Attrib c:\r3.txt", "Attrib c:\r2.txt"}, {rows_(0).Text.Trim(), rows_(1).Text.Trim()})
            ShowRow(1)
            Assert.Equal("Attrib c:\r2.txt", form_.CommandBox.Text.Trim())
        Finally
            Settings_.ExecutionHistoryDepth = depth_
        End Try
    End Sub

    <Fact>
    Public Sub TwoFavouritesAreAddedFilteredEditedExecutedAndDeleted()
        Dim form_ = MainForm
        Dim rows_ = form_.FavouritesListView.Items
        ReadyToExecute()
        Filter("All Categories")
        Settings_.Favourites.Clear()
        AddThroughDialog("Hide report", "File/Folder Management", "attrib +h c:\report.doc")
        AddThroughDialog("Network config", "Network Management", "ipconfig /all")
        Assert.Equal(2, rows_.Count)

        Filter("Network Management")
        Assert.Equal(1, rows_.Count)
        Assert.Equal("Network config", rows_(0).SubItems(2).Text)

        rows_(0).Selected = True
        FillDialogOnOpen("All network settings", "Network Management", "ipconfig /all /v")
        form_.EditFavouriteToolStripButton.PerformClick()
        Assert.Equal("All network settings", rows_(0).SubItems(2).Text)
        Assert.Equal("ipconfig /all /v", rows_(0).SubItems(4).Text)

        Dim remaining_ = CInt(form_.TotalExecutionsStatus.Text)
        form_.ExecuteFavouriteToolStripButton.PerformClick()
        Assert.Equal(remaining_ - 1, CInt(form_.TotalExecutionsStatus.Text))
        Assert.Equal("1", rows_(0).SubItems(1).Text)

        rows_(0).Selected = True
        form_.DeleteFavouriteToolStripButton.PerformClick()
        Assert.Equal(View.List, form_.FavouritesListView.View)
        Filter("All Categories")
        Assert.Equal(1, rows_.Count)
        Assert.Equal("Hide report", rows_(0).SubItems(2).Text)
    End Sub

    <Fact>
    Public Sub AFavouriteOutsideTheCategoryShownIsAddedAndEditedWithoutARowToSelect()
        Dim form_ = MainForm
        Filter("Network Management")
        Settings_.Favourites.Clear()

        ' The list shows only its placeholder row, which has no UUID.
        Assert.Equal(1, AddFavourite("Event log", "eventvwr", "System Management", "0"))
        Assert.Equal(View.List, form_.FavouritesListView.View)

        AddFavourite("Routes", "route print", "Network Management", "0")
        form_.FavouritesListView.Items(0).Selected = True
        FillDialogOnOpen("Routes", "System Management", "route print")
        form_.EditFavouriteToolStripButton.PerformClick()
        Assert.Equal(View.List, form_.FavouritesListView.View)
        Assert.Equal("System Management", GetObjectFromString("Category", Settings_.Favourites(1)))
    End Sub

    <Fact>
    Public Sub AddFavouriteKeepsToMaximumFavouriteItemsAndPadsAnEmptyRank()
        Dim maximum_ = Settings_.MaximumFavouriteItems
        Filter("All Categories")
        Settings_.Favourites.Clear()
        Try
            Settings_.MaximumFavouriteItems = 1
            Assert.Equal(1, AddFavourite("Disk usage", "chkdsk", "Disk/Data Management", ""))
            Assert.Equal("0000000000", GetObjectFromString("Rank", Settings_.Favourites(0)))
            Assert.Equal(0, AddFavourite("Volumes", "mountvol", "Disk/Data Management", "0"))
            Assert.Equal(1, Settings_.Favourites.Count)
        Finally
            Settings_.MaximumFavouriteItems = maximum_
        End Try
    End Sub

    <Fact>
    Public Sub FavouritesAndTheLastCategoryAreSavedAsTheFormClosesAndReadBackAtTheNextStart()
        Filter("Process/Service Management")
        Settings_.Favourites.Clear()
        AddFavourite("Services", "sc query", "Process/Service Management", "0")
        ' As Form1_FormClosing does; a new settings object reads what the next start reads.
        SaveConfig()
        Settings_.Save()
        Dim next_ As New VellaRen.My.MySettings()
        Assert.Equal("Process/Service Management", next_.LastFavouriteCategory)
        Assert.Equal("sc query", GetObjectFromString("Syntax", next_.Favourites(0)))
    End Sub

    Private ReadOnly Property Settings_ As VellaRen.My.MySettings
        Get
            Return VellaRen.My.MySettings.Default
        End Get
    End Property

    ''' <summary>Opens File/Folder Management, Attrib, and selects its path option.</summary>
    Private Sub OpenAttrib()
        Dim form_ = MainForm
        form_.MainTabControl.SelectedIndex = 0
        ClickItem(form_.CommnadCategoryToolStripDropDownButton, "File/Folder Management")
        For Each item_ As ListViewItem In form_.CommandsListView1.Items
            If item_.Text = "Attrib" Then item_.Selected = True
        Next
        ResetOptions()
        ReadyToExecute()
        For Each item_ As ListViewItem In form_.LastCommandsListView.Items
            If item_.Text = "Drive:/Path/File name" Then item_.Selected = True
        Next
    End Sub

    ''' <summary>
    ''' Types a path for the selected option (the text, then the key release that rebuilds the
    ''' command) and presses the builder's Execute.
    ''' </summary>
    Private Sub Execute(ByVal path_ As String)
        Dim form_ = MainForm
        form_.MainTabControl.SelectedIndex = 0
        globalMultiInputTextModifiedByUseR_ = True
        form_.MultiInputText.Text = path_
        ProcessLastCommandsListView()
        Assert.Equal("Attrib " & path_, form_.CommandBox.Text.Trim())
        form_.ExecuteCommandButton.PerformButtonClick()
    End Sub

    Private Sub SelectRow(ByVal row_ As Integer)
        Dim form_ = MainForm
        form_.MainTabControl.SelectedIndex = 1
        form_.ExecutionHistoryListView.SelectedItems.Clear()
        form_.ExecutionHistoryListView.Items(row_).Selected = True
    End Sub

    Private Sub ShowRow(ByVal row_ As Integer)
        SelectRow(row_)
        MainForm.ExecHistoryShowCmdToolStripButton.PerformClick()
    End Sub

    Private Sub Filter(ByVal category_ As String)
        MainForm.MainTabControl.SelectedIndex = 2
        ClickItem(MainForm.FavouritesCategoryToolStripDropDownButton, category_)
    End Sub

    Private Sub ClickItem(ByVal button_ As ToolStripDropDownButton, ByVal text_ As String)
        For Each item_ As ToolStripItem In button_.DropDownItems
            If item_.Text = text_ Then item_.PerformClick() : Exit For
        Next
    End Sub

    Private Sub AddThroughDialog(ByVal description_ As String, ByVal category_ As String, ByVal syntax_ As String)
        FillDialogOnOpen(description_, category_, syntax_)
        MainForm.AddFavouriteToolStripButton.PerformClick()
    End Sub

    ''' <summary>
    ''' Posts the filling of the favourite dialog and its OK, to run once the dialog is open.
    ''' </summary>
    Private Sub FillDialogOnOpen(ByVal description_ As String, ByVal category_ As String, ByVal syntax_ As String)
        MainForm.BeginInvoke(New MethodInvoker(
            Sub()
                Dim dialog_ = VellaRen.My.MyProject.Forms.AddFavouriteDialog
                dialog_.FavouriteDescriptionTextBox.Text = description_
                dialog_.AddFavouriteCategoryComboBox.SelectedItem = category_
                dialog_.FavouriteSyntaxTextBox.Text = syntax_
                dialog_.OK_Button.PerformClick()
            End Sub))
    End Sub

End Class
