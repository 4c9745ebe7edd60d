''' <summary>
''' Builds the top-level menu of net subcommands as a fixed 21-slot MyCommandItemCollection, with
''' one slot per subcommand word in alphabetical order from accounts to view. Each slot gets a
''' display name, the lowercase word used as its switch, a description, syntax position 3, its own
''' array index, and a nested collection from a per-subcommand initializer. Those initializers run
''' immediately, so building this menu also builds every child menu. The double-click and leaf flags
''' vary per entry, while every entry is included in help syntax, and the caller receives the
''' collection with no item selected.
''' </summary>
Module Net

    ''' <summary>
    ''' Takes no input and builds a fresh collection, including all nested ones, on each call;
    ''' nothing is kept between calls.
    ''' </summary>
    Function InitializeNetData() As MyCommandItemCollection
        Dim cic As New MyCommandItemCollection
        ' ReDim to bound 20 gives slots 0 through 20, and Count is set by hand to match; adding a
        ' subcommand means raising both the bound and Count together, or the new slot is either
        ' missing or never counted.
        ReDim cic.Item(20)
        cic.Count = 21
        ' True here, unlike the NetCapture option list, which sets it False and marks itself as
        ' end of branch; this collection instead leads on to further collections through each
        ' item's SubCommandsCollection.
        cic.ExtractDataOfSelectedItemOnly = True
        ' -1 means no slot is selected yet; valid selections run from 0 to 20.
        cic.CurrentlySelectedItemIndex = -1
        cic.ParentName = "Net"

        ' Slots are filled directly through cic.Item(n) rather than appended, so each entry's
        ' Index must be set to the same n by hand; a mismatch would make an item report a position
        ' other than the one it occupies.
        cic.Item(0).DisplayName = "Accounts"
        cic.Item(0).Switch = "accounts"
        cic.Item(0).Description = "Update the user accounts database and modify password and logon requirements for all accounts"
        ' Every top-level entry uses syntax position 3; the NetCapture options also begin their
        ' own numbering at 3 and count upward from there.
        cic.Item(0).SyntaxPosition = 3
        cic.Item(0).Index = 0
        ' Double-click execution is enabled on 14 of the 21 entries; computer, continue, helpmsg,
        ' pause, print, send and stop leave it unset.
        cic.Item(0).ExecuteOnDBLClick = True
        cic.Item(0).IncludeInHelpSyntax = True
        ' The child initializer is called inside this function, so any cost or failure in building
        ' a child menu shows up here, while the whole menu is being built.
        cic.Item(0).SubCommandsCollection = InitializeNetAccountsData()

        cic.Item(1).DisplayName = "Computer"
        cic.Item(1).Switch = "computer"
        cic.Item(1).Description = "Add or delete computers from a domain database"
        cic.Item(1).SyntaxPosition = 3
        cic.Item(1).Index = 1
        cic.Item(1).IncludeInHelpSyntax = True
        cic.Item(1).SubCommandsCollection = InitializeNetComputerData()

        cic.Item(2).DisplayName = "Config"
        cic.Item(2).Switch = "config"
        cic.Item(2).Description = "Display the configurable services that are running. display and change settings for a Server service or a Workstation service"
        cic.Item(2).SyntaxPosition = 3
        cic.Item(2).Index = 2
        cic.Item(2).ExecuteOnDBLClick = True
        cic.Item(2).IncludeInHelpSyntax = True
        ' IsLeaf is set on config, file, localgroup, name, session, start and statistics; each of
        ' these also has ExecuteOnDBLClick set and still receives a SubCommandsCollection.
        cic.Item(2).IsLeaf = True
        cic.Item(2).SubCommandsCollection = InitializeNetConfigData()

        cic.Item(3).DisplayName = "Continue"
        cic.Item(3).Switch = "continue"
        cic.Item(3).Description = "Continue or activate a service that has been suspended by net pause"
        cic.Item(3).SyntaxPosition = 3
        cic.Item(3).IncludeInHelpSyntax = True
        cic.Item(3).Index = 3
        cic.Item(3).SubCommandsCollection = InitializeNetContinueData()

        cic.Item(4).DisplayName = "File"
        cic.Item(4).Switch = "file"
        cic.Item(4).Description = "Display the names of all open shared files on a server and the number of file locks. close individual shared files and remove file locks"
        cic.Item(4).SyntaxPosition = 3
        cic.Item(4).Index = 4
        cic.Item(4).IncludeInHelpSyntax = True
        cic.Item(4).ExecuteOnDBLClick = True
        cic.Item(4).IsLeaf = True
        cic.Item(4).SubCommandsCollection = InitializeNetFileData()

        cic.Item(5).DisplayName = "Group"
        cic.Item(5).Switch = "group"
        cic.Item(5).Description = "Add, display, or modify global groups in domains"
        cic.Item(5).SyntaxPosition = 3
        cic.Item(5).IncludeInHelpSyntax = True
        cic.Item(5).Index = 5
        cic.Item(5).ExecuteOnDBLClick = True
        cic.Item(5).SubCommandsCollection = InitializeNetGroupData()

        cic.Item(6).DisplayName = "Help message"
        cic.Item(6).Switch = "helpmsg"
        cic.Item(6).Description = "get error description and problem-solving information"
        cic.Item(6).SyntaxPosition = 3
        cic.Item(6).IncludeInHelpSyntax = True
        cic.Item(6).Index = 6
        cic.Item(6).SubCommandsCollection = InitializeNetHelpMessageData()

        cic.Item(7).DisplayName = "Local group"
        cic.Item(7).Switch = "localgroup"
        cic.Item(7).Description = "Add, display, or modify local user groups"
        cic.Item(7).SyntaxPosition = 3
        cic.Item(7).Index = 7
        cic.Item(7).IncludeInHelpSyntax = True
        cic.Item(7).ExecuteOnDBLClick = True
        cic.Item(7).IsLeaf = True
        cic.Item(7).SubCommandsCollection = InitializeNetLocalGroupData()

        cic.Item(8).DisplayName = "Name"
        cic.Item(8).Switch = "name"
        cic.Item(8).Description = "Add or delete a messaging name (an alias), or display the list of names for which the computer can accept messages"
        cic.Item(8).SyntaxPosition = 3
        cic.Item(8).Index = 8
        cic.Item(8).IncludeInHelpSyntax = True
        cic.Item(8).ExecuteOnDBLClick = True
        cic.Item(8).IsLeaf = True
        cic.Item(8).SubCommandsCollection = InitializeNetNameData()

        cic.Item(9).DisplayName = "Pause"
        cic.Item(9).Switch = "pause"
        cic.Item(9).Description = "Pause services that are currently running"
        cic.Item(9).SyntaxPosition = 3
        cic.Item(9).IncludeInHelpSyntax = True
        cic.Item(9).Index = 9
        cic.Item(9).SubCommandsCollection = InitializeNetPauseData()

        cic.Item(10).DisplayName = "Print"
        cic.Item(10).Switch = "print"
        cic.Item(10).Description = "Display information about a specified print queue, all print queues hosted by a specified print server, a print job, or control a specified print job"
        cic.Item(10).SyntaxPosition = 3
        cic.Item(10).IncludeInHelpSyntax = True
        cic.Item(10).Index = 10
        cic.Item(10).SubCommandsCollection = InitializeNetPrintData()

        cic.Item(11).DisplayName = "Send"
        cic.Item(11).Switch = "send"
        cic.Item(11).Description = "Send messages to other users, computers, or messaging names on the network"
        cic.Item(11).SyntaxPosition = 3
        cic.Item(11).IncludeInHelpSyntax = True
        cic.Item(11).Index = 11
        cic.Item(11).SubCommandsCollection = InitializeNetSendData()

        cic.Item(12).DisplayName = "Session"
        cic.Item(12).Switch = "session"
        cic.Item(12).Description = "Manage server computer connections"
        cic.Item(12).SyntaxPosition = 3
        cic.Item(12).Index = 12
        cic.Item(12).IncludeInHelpSyntax = True
        cic.Item(12).ExecuteOnDBLClick = True
        cic.Item(12).IsLeaf = True
        cic.Item(12).SubCommandsCollection = InitializeNetSessionData()

        cic.Item(13).DisplayName = "Share"
        cic.Item(13).Switch = "share"
        cic.Item(13).Description = "Manage shared resources"
        cic.Item(13).SyntaxPosition = 3
        cic.Item(13).IncludeInHelpSyntax = True
        cic.Item(13).Index = 13
        cic.Item(13).ExecuteOnDBLClick = True
        cic.Item(13).SubCommandsCollection = InitializeNetShareData()

        cic.Item(14).DisplayName = "Start"
        cic.Item(14).Switch = "start"
        cic.Item(14).Description = "Start a service or display the list of services"
        cic.Item(14).SyntaxPosition = 3
        cic.Item(14).IncludeInHelpSyntax = True
        cic.Item(14).Index = 14
        cic.Item(14).ExecuteOnDBLClick = True
        cic.Item(14).IsLeaf = True
        cic.Item(14).SubCommandsCollection = InitializeNetStartData()

        cic.Item(15).DisplayName = "Statistics"
        cic.Item(15).Switch = "statistics"
        cic.Item(15).Description = "Display the statistics log for the local Workstation or Server service, or the running services for which statistics are available"
        cic.Item(15).SyntaxPosition = 3
        cic.Item(15).Index = 15
        cic.Item(15).IncludeInHelpSyntax = True
        cic.Item(15).ExecuteOnDBLClick = True
        cic.Item(15).IsLeaf = True
        cic.Item(15).SubCommandsCollection = InitializeNetStatisticsData()

        cic.Item(16).DisplayName = "Stop"
        cic.Item(16).Switch = "stop"
        cic.Item(16).Description = "Stop a running service"
        cic.Item(16).IncludeInHelpSyntax = True
        cic.Item(16).SyntaxPosition = 3
        cic.Item(16).Index = 16
        cic.Item(16).SubCommandsCollection = InitializeNetStopData()

        cic.Item(17).DisplayName = "Time"
        cic.Item(17).Switch = "time"
        cic.Item(17).Description = "Synchronize the computer's clock with that of another computer or domain"
        cic.Item(17).SyntaxPosition = 3
        cic.Item(17).Index = 17
        cic.Item(17).IncludeInHelpSyntax = True
        cic.Item(17).ExecuteOnDBLClick = True
        cic.Item(17).SubCommandsCollection = InitializeNetTimeData()

        cic.Item(18).DisplayName = "Use"
        cic.Item(18).Switch = "use"
        cic.Item(18).Description = "Connect a computer to or disconnect a computer from a shared resource, or display information about computer connections"
        cic.Item(18).SyntaxPosition = 3
        cic.Item(18).IncludeInHelpSyntax = True
        cic.Item(18).Index = 18
        cic.Item(18).ExecuteOnDBLClick = True
        cic.Item(18).SubCommandsCollection = InitializeNetUseData()

        cic.Item(19).DisplayName = "User"
        cic.Item(19).DisplayName = "User account"
        cic.Item(19).Description = "Add or modify user accounts, or display user account information"
        cic.Item(19).Switch = "user"
        cic.Item(19).SyntaxPosition = 3
        cic.Item(19).IncludeInHelpSyntax = True
        cic.Item(19).Index = 19
        cic.Item(19).ExecuteOnDBLClick = True
        cic.Item(19).SubCommandsCollection = InitializeNetUserData()

        ' View fills slot 20, the upper bound from the ReDim; a 22nd entry needs the bound raised
        ' to 21 first, because assigning cic.Item(21) on the current array raises an
        ' IndexOutOfRangeException.
        cic.Item(20).DisplayName = "View"
        cic.Item(20).Switch = "view"
        cic.Item(20).Description = "Display a list of domains, computers, or resources that are being shared by specified computer"
        cic.Item(20).SyntaxPosition = 3
        cic.Item(20).Index = 20
        cic.Item(20).IncludeInHelpSyntax = True
        cic.Item(20).ExecuteOnDBLClick = True
        cic.Item(20).SubCommandsCollection = InitializeNetViewData()

        ' The collection is returned with Count 21, no selection, and all nested collections
        ' already attached.
        Return cic
    End Function

End Module
