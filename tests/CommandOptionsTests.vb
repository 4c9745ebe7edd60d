''' <summary>
''' The options half of building a command: a command is chosen in the command lists, its options
''' are set through LastCommandsListView and the input controls, and CommandBox shows the result.
''' </summary>
Public Class CommandOptionsTests

    Private Const FileFolder As Integer = 3, ActiveDirectory As Integer = 0
    Private Const ProcessService As Integer = 9, SystemMgmt As Integer = 11
    Private Const Network As Integer = 6, Security As Integer = 10, Disk As Integer = 2

    ''' <summary>Picks the category, walks the command lists by row text and resets the options.</summary>
    Private Sub OpenCommand(ByVal category As Integer, ByVal ParamArray path() As String)
        Dim f = MainForm
        Dim lists() As ListView = {f.CommandsListView1, f.CommandsListView2, f.CommandsListView3, f.CommandsListView4, f.CommandsListView5, f.CommandsListView6}
        f.MainTabControl.SelectedIndex = 0
        VellaRen.Core_Functions.ProcessCommandsMenuSelection(category)
        For level As Integer = 0 To path.Length - 1
            FindRow(lists(level), path(level)).Selected = True
        Next
        ResetOptions()
    End Sub

    Private Function OptionRow(ByVal name As String) As ListViewItem
        Return FindRow(MainForm.LastCommandsListView, name)
    End Function

    ''' <summary>Selects the option's row and types into the text box, as a key release ends.</summary>
    Private Sub TypeOption(ByVal name As String, ByVal text As String)
        OptionRow(name).Selected = True
        MainForm.MultiInputText.Text = text
        VellaRen.Core_Functions.ProcessLastCommandsListView(False, False, False, False)
    End Sub

    Private Sub ChooseOption(ByVal name As String, ByVal comboIndex As Integer)
        OptionRow(name).Selected = True
        MainForm.ComboBox1.SelectedIndex = comboIndex
    End Sub

    Private Function Shown() As String
        Return MainForm.CommandBox.Text.Trim()
    End Function

    <Fact>
    Public Sub ChosenCommandAndItsOptionsMakeTheCommandLine()
        OpenCommand(FileFolder, "Directory")
        Assert.Equal("Dir", Shown())

        TypeOption("Drive:/path/file name", "C:\Program Files")
        OptionRow("Use bare format (No heading information or summary)").Checked = True
        ChooseOption("List by files in sorted order", 2)

        Assert.Equal("Dir ""C:\Program Files"" /b /o:s", Shown())
        Assert.Equal(Shown(), VellaRen.Declarations.globalInternalFinalCommandStrinG_)

        ' A flag of a subcommand stands among its options and leaves the global option in place;
        ' a suffix of a switch is joined to it.
        OpenCommand(SystemMgmt, "WDS utility", "Set", "Device")
        TypeOption("Device name", "pc1")
        OptionRow("Display progress status").Checked = True
        OptionRow("Reset Account permissions").Checked = True
        Assert.Equal("Wdsutil /progress /set-device /device:pc1 /resetaccount", Shown())
        OpenCommand(Security, "ICACLS")
        ChooseOption("Operation", 5)
        TypeOption("File Name", "C:\x.txt")
        OptionRow("Replace any previouly granted explicit permissions").Checked = True
        TypeOption("SID:permission", "bob:F")
        Assert.Equal("Icacls C:\x.txt /grant:r bob:F", Shown())
        ' The binary flag of a class goes before its vendor choice; a script run follows the tool's name.
        OpenCommand(Network, "Netsh", "DHCP", "Server", "V6", "Add", "Class")
        TypeOption("Name", "c1")
        TypeOption("Comment", "x")
        TypeOption("Data", "d1")
        ChooseOption("Is vendor", 2)
        OptionRow("Is binary").Checked = True
        Assert.Equal("Netsh dhcp server v6 add class c1 x d1 b 1", Shown())
        OpenCommand(Disk, "Disk partition", "Run script file")
        TypeOption("Script Name", "C:\s.txt")
        Assert.Equal("Diskpart /s C:\s.txt", Shown())

        ' An action brings its own options: reset takes only the path, and deleting a
        ' supplemental port names its template.
        OpenCommand(ActiveDirectory, "DFS utility", "Property", "Security Desc", "Reset")
        Assert.Null(OptionRow("SDDL String"))
        TypeOption("DFS Path", "\\dom\root\link")
        Assert.Equal("Dfsutil property sd reset \\dom\root\link", Shown())
        OpenCommand(Network, "Netsh", "Interface", "TCP", "Delete", "Suppl port")
        ChooseOption("Template", 1)
        TypeOption("Local Port", "80")
        Assert.Equal("Netsh interface tcp delete supplementalport template=internet localport=80", Shown())

        ' Each logging level sends its own flag: queries 0x1, notifications 0x10.
        OpenCommand(Network, "DNS command", "Config", "Server")
        ChooseOption("Logging level", 2)
        Assert.Equal("Dnscmd /config /loglevel 0x1", Shown())

        ' The log of a subscription names a local event log: there is no file to browse for.
        OpenCommand(SystemMgmt, "WEC utility")
        ChooseOption("Command", 4)
        TypeOption("Subscription ID", "sub1")
        TypeOption("Log File", "ForwardedEvents")
        Assert.False(MainForm.BrowseButton.Visible)
        Assert.Equal("Wecutil set-subscription sub1 /lf:ForwardedEvents", Shown())
        ' The browse button of an accepted certificate chain offers chain files.
        OpenCommand(Security, "Cert request")
        ChooseOption("Operation", 4)
        OptionRow("Certificate Chain File In (Base64-encoded/binary certificate chain input file)").Selected = True
        Dim branch = VellaRen.Declarations.globalCurrentMyCommandItemsBrancH_
        Assert.Contains("*.p7b", branch.Item(branch.CurrentlySelectedItemIndex).FileFilterString)

        ' A command that shows nothing until an option is set hands nothing on either.
        VellaRen.Core_Functions.ProcessCommandsMenuSelection(ActiveDirectory)
        FindRow(MainForm.CommandsListView1, "DS ACLs").Selected = True
        Assert.Equal(Shown(), VellaRen.Declarations.globalInternalFinalCommandStrinG_)
    End Sub

    <Fact>
    Public Sub ValuesAreQuotedBySpaceByAlwaysQuoteAndAsAWholeQuotingGroup()
        OpenCommand(SystemMgmt, "Registry", "query")
        ChooseOption("root key", 1)
        TypeOption("subkey", "Software\Tools")
        Assert.Equal("Reg query hklm\Software\Tools", Shown())
        TypeOption("subkey", "Software\My App")
        TypeOption("remote machine", "pc1")
        Assert.Equal("Reg query ""\\pc1\hklm\Software\My App""", Shown())

        ' Each path of reg copy is a quoting group of its own.
        OpenCommand(SystemMgmt, "Registry", "copy")
        ChooseOption("source root key", 1)
        ChooseOption("destination root key", 1)
        TypeOption("source subkey", "Software\Tools")
        TypeOption("destination machine", "pc2")
        TypeOption("destination subkey", "Software\My App")
        Assert.Equal("Reg copy hklm\Software\Tools ""\\pc2\hklm\Software\My App""", Shown())

        ' A class name joined to its switch is quoted with it.
        OpenCommand(Network, "Netsh", "DHCP", "Server", "Delete", "Option definition")
        TypeOption("Option Code", "5")
        TypeOption("Vendor Class Name", "My Vendor")
        Assert.Equal("Netsh dhcp server delete OptionDef 5 vendor=""My Vendor""", Shown())

        OpenCommand(FileFolder, "Find")
        TypeOption("Text String To Find", "abc")
        Assert.Equal("Find ""abc""", Shown())

        ' A message, name or distinguished name of several words stays one argument.
        OpenCommand(FileFolder, "Macintosh file", "Server")
        TypeOption("Login Message", "Welcome to the server")
        Assert.Equal("Macfile server /loginmessage:""Welcome to the server""", Shown())
        OpenCommand(FileFolder, "Macintosh file", "Volume", "Add")
        TypeOption("Volume Name", "Mac Files")
        Assert.Equal("Macfile volume /add /name:""Mac Files""", Shown())
        OpenCommand(FileFolder, "Macintosh file", "Directory")
        TypeOption("Group Name", "Domain Users")
        Assert.Equal("Macfile directory /group:""Domain Users""", Shown())
        OpenCommand(ActiveDirectory, "NT DS utility", "Auth restore", "Restr subtree v")
        TypeOption("Fully Distinguished Object Name", "OU=Sales Dept,DC=example,DC=com")
        TypeOption("Version increment multiplier", "2")
        Assert.Equal("Restore subtree ""OU=Sales Dept,DC=example,DC=com"" verinc 2", Shown())

        OpenCommand(FileFolder, "Directory")
        VellaRen.My.MySettings.Default.AutoQuotePadding = False
        Try
            TypeOption("Drive:/path/file name", "C:\Program Files")
            Assert.Equal("Dir C:\Program Files", Shown())
        Finally
            VellaRen.My.MySettings.Default.AutoQuotePadding = True
        End Try

        ' A shared-values group first met after a higher one is seeded by its item, whose quoting
        ' stays.
        OpenCommand(Network, "Netsh", "DHCP", "Server", "V4", "M scope", "Dump")
        OpenCommand(Network, "Netsh", "DHCP", "Server", "Multicast scope", "Dump")
        TypeOption("Target multicast scope", "Sales Scope")
        Assert.Equal("Netsh dhcp server mscope ""Sales Scope"" dump", Shown())
    End Sub

    <Fact>
    Public Sub CheckingAnExclusiveItemUnchecksItsPartnersAlsoWhenTheCommandIsOpenedAgain()
        OpenCommand(ProcessService, "Task list")
        OptionRow("Display Services In Each Process").Checked = True
        OptionRow("Display Verbose Information").Checked = True
        Assert.False(OptionRow("Display Services In Each Process").Checked)
        Assert.Equal("Tasklist /V", Shown())
        OpenCommand(Network, "Net", "Time", "Synchronize")
        TypeOption("RTS Domain", "dom2")
        TypeOption("Domain", "dom1")
        Assert.False(OptionRow("RTS Domain").Checked)
        Assert.Equal("Net time /domain:dom1", Shown())

        ' Both actions left checked in the tree; the two password rows above them are hidden, so
        ' row positions and item positions differ when the command is opened again.
        OpenCommand(ActiveDirectory, "Net dom", "Computer name")
        TypeOption("Add New Alternate DNS Name", "alt.example.com")
        Dim branch = VellaRen.Declarations.globalCurrentMyCommandItemsBrancH_
        Dim verify As Integer = OptionRow("Verify").Tag.MyCommandItemIndex
        branch.Item(verify).IsChecked = True
        branch.Item(verify).IsCheckedInListview = True
        FindRow(MainForm.CommandsListView2, "Join").Selected = True
        FindRow(MainForm.CommandsListView2, "Computer name").Selected = True

        Assert.False(OptionRow("Verify").Checked)
        Assert.True(OptionRow("Add New Alternate DNS Name").Checked)
        Assert.Equal("Netdom computername /add:alt.example.com", Shown())
    End Sub

    <Fact>
    Public Sub DependentItemFollowsTheCheckBoxItDependsOn()
        OpenCommand(FileFolder, "Attrib")
        Assert.Null(OptionRow("Processes Folders As Well"))

        OptionRow("Process Matching Files In Current Folder And All Sub-folders").Checked = True
        OptionRow("Processes Folders As Well").Checked = True
        Assert.Equal("Attrib /s /d", Shown())

        OptionRow("Process Matching Files In Current Folder And All Sub-folders").Checked = False
        Assert.Null(OptionRow("Processes Folders As Well"))
        Assert.Equal("Attrib", Shown())

        ' Typed b, the line count reads as /b, which its own policy disables it for; it stops
        ' switching itself off and on instead of recursing without end.
        OpenCommand(FileFolder, "File compare")
        TypeOption("Consecutive Lines That Must Match After Mismatch", "b")
        Assert.StartsWith("Fc", Shown())
    End Sub

    <Fact>
    Public Sub RequiredItemsAreBoldAndAnEmptyOneIsLeftOutOfTheCommand()
        OpenCommand(ActiveDirectory, "Net dom", "Computer name")
        Assert.True(OptionRow("Machine").Font.Bold)
        TypeOption("Add New Alternate DNS Name", "alt.example.com")
        Assert.Equal("Netdom computername /add:alt.example.com", Shown())

        ' A dependency policy makes Value Name required until a search pattern is given.
        OpenCommand(SystemMgmt, "Registry", "query")
        ChooseOption("query for value", 1)
        Assert.True(OptionRow("Value Name").Font.Bold)
        TypeOption("data / pattern to search for", "abc")
        Assert.False(OptionRow("Value Name").Font.Bold)
        ' The reserved IP of a scope's DNS configuration may be left out; the scope may not.
        OpenCommand(Network, "Netsh", "DHCP", "Server", "V4", "Scope", "Show DNS config")
        Assert.True(OptionRow("Target scope").Font.Bold)
        Assert.False(OptionRow("Reserved IP").Font.Bold)

        ' With the dependency system off, an item keeps the required state its command gives it.
        VellaRen.My.MySettings.Default.DependencySystemEnabled = False
        Try
            OpenCommand(ActiveDirectory, "Net dom", "Computer name")
            TypeOption("Add New Alternate DNS Name", "alt.example.com")
            Assert.True(OptionRow("Machine").Font.Bold)
        Finally
            VellaRen.My.MySettings.Default.DependencySystemEnabled = True
        End Try
    End Sub

    <Fact>
    Public Sub CombinedControlsSetTheirItemAndKeepItWhenSelectedAgain()
        ' Check box with combo: the switch alone, then with the chosen value joined by ":".
        OpenCommand(ActiveDirectory, "Net dom", "Computer name")
        OptionRow("Enumerate").Selected = True
        MainForm.InputCheckBox.Checked = True
        Assert.Equal("Netdom computername /enumerate", Shown())
        MainForm.ComboBox1.SelectedIndex = 1
        Assert.Equal("Netdom computername /enumerate:allnames", Shown())

        ' Text with check box: the text sets it, unticking the box drops it.
        OpenCommand(ActiveDirectory, "Net", "User")
        TypeOption("Profile Path", "\\srv\profiles\bob")
        Assert.Equal("Net user /profilepath:\\srv\profiles\bob", Shown())
        MainForm.InputCheckBox.Checked = False
        Assert.Equal("Net user", Shown())

        ' A combo choice stays when its row is selected again after a ticked check box.
        OpenCommand(FileFolder, "Attrib")
        ChooseOption("Archive Attribute", 1)
        OptionRow("Work On Attributes Of Symbolic Link").Selected = True
        MainForm.InputCheckBox.Checked = True
        OptionRow("Archive Attribute").Selected = True
        Assert.Equal("Attrib +A /l", Shown())
    End Sub

    <Fact>
    Public Sub HelpItemLeavesTheCommandAndLaterRunsStillReachTheHistory()
        ReadyToExecute()
        OpenCommand(FileFolder, "Directory")
        TypeOption("Drive:/path/file name", "C:\Help Test")
        Dim rows As Integer = MainForm.ExecutionHistoryListView.Items.Count
        OptionRow("Help").Selected = True
        VellaRen.Core_Functions.ProcessHelp()
        Assert.Equal("Dir ""C:\Help Test""", Shown())
        Assert.Equal(rows, MainForm.ExecutionHistoryListView.Items.Count)

        MainForm.ExecuteCommandButton.PerformButtonClick()
        Assert.Equal(rows + 1, MainForm.ExecutionHistoryListView.Items.Count)
    End Sub

End Class
