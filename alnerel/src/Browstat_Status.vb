Module BrowStat_Status
    '--- Browstat Status command ---
    '   Syntax:
    '       browstat [-v] [<domain>] status
    '   Parameters:
    '         -v
    '                displays all information or timeout values for the Browstat query.
    '        domain
    '                Indicates that the value being supplied is the domain name. The value follows other than those indicated and/or are to be displayed for this domain by specifying the appropriate \Domain\Server value.
    '        status
    '                Use  status to display a list of servers and their status. The list should have the Master Browser listed first. The person issuing the Browstat command should use this command to determine which computers are servers, backups, potentials,  etc.

    '           Comment:
    '            Servers do not have to be running when they are emulated.

    '           If a server appears as a potential, the computer has not been emulated. If a server appears as a backup, the browser service is stopped. A server can be in any of the following states:
    '           Potential indicates that only an Emulated Server is running.
    '           Backup indicates that the server is available for browsing.
    '           Master portrays that the server is currently a Master Browser and managing the browse list.
    '   Examples:
    '    The following command displays the status of a domain called BUSINESS:
    '          browstat business status
    ' !!!! REL 5 DOC PROVIDES NO SYNTAX for /status [[domain]]
    '******* END OF SYNTAX DEFINITION


    Function InitializeBrowStatStatusData() As MyCommandItemCollection

        '*****************************************************'
        '* NOTE: I want to create a single object, add data  *'
        '* to that onbject - which added data to the return obj *'
        '                                                   *'
        Dim browserStatusSubCommands As MyCommandItemCollection
        ' '
        With browserStatusSubCommands
            ' Builds the Status leaf list. Result: Verbose 0/3, Domain 1/4, Help 2/5, Count 3. The
            ' order matches browstat [-v] [<domain>] status.
            Dim sitm As MyCommandItem
            '
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            sitm = New MyCommandItem
            '
            ' First, add the setup commands
            ' 
            Dim ii As Integer = -1, jj As Integer = 2

            sitm = InitializeMyCommandItem()
            ' Toggle switch verbose output
            ii = ii + 1     ' adjust for 0 based items
            jj = jj + 1     ' adjust for 0 based items

            ' ii and jj were raised together, so this first item gets slot 0 and position 3.
            sitm.Index = ii
            sitm.DisplayName = "Verbose Ouput"
            sitm.Switch = "-v"
            sitm.InputControlType = InputControlTypeEnum.CheckBox
            sitm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            sitm.SyntaxPosition = jj
            ReDim Preserve .Item(ii)
            .Item(ii) = sitm
            ' Domain (shared command item)
            ii = ii + 1     ' adjust for 0 based items
            jj = jj + 1     ' adjust for 0 based items
            ' ReDim Preserve adds one slot and keeps earlier items. It must come before the slot
            ' is written.
            ReDim Preserve .Item(ii)
            .Item(ii) = InitializeBrowstatDomainSharedSwitchData()
            ' The shared Domain item's own Index and position are replaced with this list's slot 1
            ' and position 4.
            .Item(ii).Index = ii
            .Item(ii).SyntaxPosition = jj
            '# Domain not required for status
            .Item(ii).IsRequired = False

            ' Help command item

            Dim cmdHelp As New MyCommandItem
            '
            ii = ii + 1     ' adjust for 0 based items
            jj = jj + 1     ' adjust for 0 based items
            cmdHelp.Index = ii
            cmdHelp.DisplayName = "Help"
            cmdHelp.Switch = "/help"
            cmdHelp.ExecuteOnDBLClick = True
            cmdHelp.PermanentBgColor = globalHelpItemBackgroundColoR_
            cmdHelp.IsHelpItem = True
            cmdHelp.SyntaxPosition = jj      '# syntax position indicator
            ReDim Preserve .Item(ii)
            .Item(ii) = cmdHelp
            ' Count is the final ii + 1, set after the last item.
            .Count = ii + 1

            '*************  Pass the new collectiont to the return object
        End With
        InitializeBrowStatStatusData = browserStatusSubCommands

    End Function
End Module
