Imports VellaRen.Declarations

''' <summary>
''' The execute, browse and edit half, driven through Form1: the variants of Execute,
''' back/forward navigation, the switch context menu, cut, copy and paste, and browsing for user
''' accounts. Under Mono the line ExecuteCMD builds stops at the first Win32 call (see README);
''' what the user sees of a run is the remaining-executions count and the execution history.
''' </summary>
Public Class ExecuteBrowseEditTests

    ''' <summary>
    ''' Matches category items by their text, unlike ChooseCommand, which matches on the Tag.
    ''' </summary>
    Private Shared Sub ChooseCategory(ByVal form_ As VellaRen.Form1, ByVal name_ As String)
        For Each item_ As ToolStripItem In form_.CommnadCategoryToolStripDropDownButton.DropDownItems
            If item_.Text = name_ Then item_.PerformClick()
        Next
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Exit For stops at the first matching row, so only that row is selected.
    ''' </summary>
    Private Shared Sub SelectRow(ByVal list_ As ListView, ByVal text_ As String)
        For Each row_ As ListViewItem In list_.Items
            If row_.Text = text_ Then row_.Selected = True : Exit For
        Next
        Application.DoEvents()
    End Sub

    Private Shared Function SelectedText(ByVal list_ As ListView) As String
        ' Throws when nothing is selected, because SelectedItems is then empty.
        Return list_.SelectedItems(0).Text
    End Function

    ''' <summary>Mono's RichTextBox ends its text with line breaks.</summary>
    Private Shared Function Shown(ByVal form_ As VellaRen.Form1) As String
        Return form_.CommandBox.Text.Trim()
    End Function

    Private Shared Function Remaining(ByVal form_ As VellaRen.Form1) As Integer
        ' CInt throws if the status label does not hold a number.
        Return CInt(form_.TotalExecutionsStatus.Text)
    End Function

    ''' <summary>Attrib with a file name typed into its text option, as the user builds it.</summary>
    Private Shared Function BuildAttrib(ByVal file_ As String) As VellaRen.Form1
        Dim form_ = MainForm
        form_.MainTabControl.SelectedIndex = 0
        ChooseCategory(form_, "File/Folder Management")
        ' Selecting Compact first makes the later Attrib selection a change from another row, even
        ' if Attrib was already selected from an earlier test.
        SelectRow(form_.CommandsListView1, "Compact")
        SelectRow(form_.CommandsListView1, "Attrib")
        ResetOptions()
        ReadyToExecute()
        SelectRow(form_.LastCommandsListView, "Drive:/Path/File name")
        form_.MultiInputText.Text = file_
        ' Rebuilds CommandBox from the options directly, in place of the key release a user would
        ' cause.
        VellaRen.Core_Functions.ProcessLastCommandsListView(False, False, False, False)
        Return form_
    End Function

    <Fact>
    Public Sub EachExecuteVariantRunsTheBuiltCommandOnceAndStopClearAddNoHistory()
        ' The space in the path makes the command builder wrap it in quotes, as the next assertion
        ' shows.
        Dim form_ = BuildAttrib("C:\my file.txt")
        Assert.Equal("Attrib ""C:\my file.txt""", Shown(form_))
        Dim variants_() As Action = {Sub() form_.ExecuteCommandButton.PerformButtonClick(),
                                     Sub() form_.ExecuteAndOutputOneScreenAtATimeMoreToolStripMenuItem.PerformClick(),
                                     Sub() form_.ExecuteAndRedirectToClipboardToolStripMenuItem.PerformClick(),
                                     Sub() form_.PasteToCommandPromptWithoutExecutingToolStripMenuItem.PerformClick()}
        ' Each of the four variants should cost exactly one execution and put the same line at the
        ' top of the history.
        For Each variant_ In variants_
            Dim left_ = Remaining(form_)
            variant_()
            Assert.Equal(left_ - 1, Remaining(form_))
            Assert.Equal("Attrib ""C:\my file.txt""", form_.ExecutionHistoryListView.Items(0).Text.Trim())
        Next

        Dim rows_ = form_.ExecutionHistoryListView.Items.Count
        Dim beforeStop_ = Remaining(form_)
        ' Stop and Clear must neither add a history row nor use up an execution.
        form_.StopExecutionButton.PerformClick()
        form_.ClearOutputScreenButton.PerformClick()
        Assert.Equal(rows_, form_.ExecutionHistoryListView.Items.Count)
        Assert.Equal(beforeStop_, Remaining(form_))

        ' Paste without running needs a command in the box.
        form_.CommandBox.Text = ""
        Dim before_ = Remaining(form_)
        ' With the box empty, paste without running uses no execution.
        form_.PasteToCommandPromptWithoutExecutingToolStripMenuItem.PerformClick()
        Assert.Equal(before_, Remaining(form_))
    End Sub

    <Fact>
    Public Sub BackAndForwardRestoreTheSubcommandLeftAfterAnEarlierJump()
        Dim form_ = MainForm
        form_.MainTabControl.SelectedIndex = 0
        ChooseCategory(form_, "Network Management")
        SelectRow(form_.CommandsListView1, "IP config")
        SelectRow(form_.CommandsListView1, "IAS parse")
        ' Back after the jump to IAS parse returns the box to Ipconfig.
        form_.BackNavigationButton.PerformClick()
        Application.DoEvents()
        Assert.Equal("Ipconfig", Shown(form_))

        ' Enum zones stands 10th in the command's collection and 12th in the sorted list.
        SelectRow(form_.CommandsListView1, "DNS command")
        SelectRow(form_.CommandsListView2, "Enum zones")
        SelectRow(form_.CommandsListView2, "Config")
        ' Back restores the subcommand row in the second list, Enum zones, not just the top
        ' command.
        form_.BackNavigationButton.PerformClick()
        Application.DoEvents()
        Assert.Equal("Enum zones", SelectedText(form_.CommandsListView2))
        Assert.Equal("Dnscmd /enumzones", Shown(form_))

        ' Forward goes on to the later choice, Config.
        form_.ForwardNavigationButton.PerformClick()
        Application.DoEvents()
        Assert.Equal("Config", SelectedText(form_.CommandsListView2))
    End Sub

    <Fact>
    Public Sub SwitchMenuTurnsQuotesOffResetsTheSwitchAndUnchecksAll()
        Dim form_ = BuildAttrib("C:\my file.txt")
        Try
            ' The menu is shown on the last list before its items are clicked, so they act in that
            ' list's context.
            form_.LastListviewContextMenuStrip.Show(form_.LastCommandsListView, 10, 10)
            form_.AutomaticQuoteMarksToolStripMenuItem.PerformClick()
            form_.LastListviewContextMenuStrip.Close()
            ' With automatic quotes off, the path with a space appears unquoted.
            Assert.Equal("Attrib C:\my file.txt", Shown(form_))

            ' ClearSelected empties the option's text and removes it from the command.
            form_.ClearSelected.PerformClick()
            Assert.Equal("Attrib", Shown(form_))
            Assert.Equal("", form_.MultiInputText.Text)

            SelectRow(form_.LastCommandsListView, "<- Process Matching Files In Current Folder And All Sub-folders")
            ' The row is checked by hand and the command rebuilt, which gives the /s switch.
            form_.LastCommandsListView.SelectedItems(0).Checked = True
            VellaRen.Core_Functions.ProcessLastCommandsListView(False, False, False, False)
            Assert.Equal("Attrib /s", Shown(form_))
            form_.ClearAllCheckboxesToolStripMenuItem.PerformClick()
            Assert.Equal("Attrib", Shown(form_))
        Finally
            ' The quote toggle changes the shared command branch, so Finally turns AutoQuote back
            ' on for the path item for the tests that follow.
            For n_ = 0 To globalCurrentMyCommandItemsBrancH_.Count - 1
                If globalCurrentMyCommandItemsBrancH_.Item(n_).DisplayName = "Drive:/Path/File name" Then globalCurrentMyCommandItemsBrancH_.Item(n_).AutoQuote = True
            Next
        End Try
    End Sub

    <Fact>
    Public Sub CutCopyAndPasteActOnTheOptionText()
        Dim form_ = BuildAttrib("C:\data.txt")
        ' The text box gets focus so that cut, copy and paste act on it.
        form_.MultiInputText.Focus()
        Application.DoEvents()

        ' The clipboard is seeded with other text so the copy is seen to replace it.
        Clipboard.SetText("something else")
        form_.CopyToolStripMenuItem.PerformClick()
        Assert.Equal("C:\data.txt", Clipboard.GetText())

        ' Cut empties the option, and the command drops back to bare Attrib.
        form_.CutMenuItem.PerformClick()
        Assert.Equal("", form_.MultiInputText.Text)
        Assert.Equal("Attrib", Shown(form_))

        form_.PasteMenuItem.PerformClick()
        ' A pasted path without spaces comes back unquoted.
        Assert.Equal("Attrib C:\data.txt", Shown(form_))
    End Sub

    <Fact>
    Public Sub BrowsingUserAccountsListsThisMachinesAccountsAndPutsTheChosenOnesIntoTheOption()
        Dim form_ = MainForm
        form_.MainTabControl.SelectedIndex = 0
        ChooseCategory(form_, "Network Management")
        SelectRow(form_.CommandsListView1, "Net")
        SelectRow(form_.CommandsListView2, "User account")
        ResetOptions()
        SelectRow(form_.LastCommandsListView, "User Name")
        ' Browse opens this dialog modally, so WithDialog selects the rows while it is open and
        ' closes it with OK.
        Dim dialog_ = VellaRen.My.MyProject.Forms.MultiBrowseDialog
        Dim computer_ = My.Computer.Name
        WithDialog(dialog_, Sub()
                                Assert.Equal("Select the required user account(s)", dialog_.Text)
                                Dim root_ = FindRow(dialog_.ListView1, "root")
                                ' The second column of each account row holds this machine's name.
                                Assert.Equal(computer_, root_.SubItems(1).Text)
                                root_.Selected = True
                                FindRow(dialog_.ListView1, "daemon").Selected = True
                            End Sub, dialog_.OK_Button, Sub() form_.BrowseButton.PerformClick())
        ' The chosen accounts are joined with commas, each one prefixed by the machine name and a
        ' backslash.
        Assert.Equal("Net user " & computer_ & "\root," & computer_ & "\daemon", Shown(form_))
    End Sub

End Class
