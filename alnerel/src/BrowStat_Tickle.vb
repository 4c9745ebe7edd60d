Module BrowStat_Tickle
    '--- Browstat Tickle command ---
    '    Syntax:
    '     browstat <transport> [<domain> | \\<server> [<emulated_domain>]] tickle
    '   Parameters:
    '        trans port
    '		 Specifies the name of the trans port over which the browser
    '        protocol is to run on which browser services are to be issued.
    '        This value is the full name by which the trans port on the
    '        specified Windows Server-based computer is known in the browser.
    '        This generally represents the full name of the trans port. To
    '        determine the "trans port" name in the browser, you can examine
    '        the registry using the following path.
    '            windows/lanmanager/browser key name "Bind" parameters; several
    '            parameters will be listed here. You can also use "BROWSTAT.EXE
    '            Status \\<server>" to list the Server-trans port combination
    '            used by browsing
    '	 domain
    '		 Indicates that the value being supplied is the domain
    '        name. The value follows other than those indicated and/or are
    '        to be displayed for this domain by specifying the appropriate
    '        \Domain\Server value.
    '	 \\server
    '		 Specifies the name of the Windows Server–based computer on
    '        which a user account database is located.
    '	 emulated_domain
    '		 Specifies the name of the domain
    '        which is involved in the election. Servers do not have to be
    '        running when they are emulated, although an error will be
    '        generated if the specified emulated server is actually running
    '        and attempts to participate in the election. Using the browser
    '        services to force a browser election will cause servers that
    '        should be browser masters to send announcements that are
    '        forced backup and browser service is
    '        stopped this is what is shown as backup.
    '	 tickle
    '		 Sends a Host Announcement from the
    '        emulated server specified to the Master Browser for the domain
    '        on this trans port.
    '******* END OF SYNTAX DEFINITION


    Function InitializeBrowStatTickleData() As MyCommandItemCollection

        '*****************************************************'
        '* NOTE: I want to create a single object, add data  *'
        '* to that onbject - which added data to the return obj *'
        '                                                   *'
        Dim browserTickleSubCommands As MyCommandItemCollection
        ' '
        With browserTickleSubCommands
            ' Builds the Tickle leaf list. Result: Transport 0/3, Domain 1/4, Server 2/5, Emulated
            ' Domain 3/6, Help 4/7, Count 5. Domain and \\server are the two choices in the
            ' bracket of the syntax above.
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
            '
            ii = ii + 1     ' adjust for 0 based items
            jj = jj + 1     ' adjust for 0 based items

            ' ReDim Preserve adds one slot and keeps earlier items. It must come before the slot
            ' is written.
            ReDim Preserve .Item(ii)
            .Item(ii) = InitializeBrowstatTransportSharedSwitchData()
            ' Index and position from the shared item are replaced with this list's values.
            .Item(ii).Index = ii
            .Item(ii).SyntaxPosition = jj

            ii = ii + 1     ' adjust for 0 based items
            jj = jj + 1     ' adjust for 0 based items

            ReDim Preserve .Item(ii)
            .Item(ii) = InitializeBrowstatDomainSharedSwitchData()
            .Item(ii).Index = ii
            .Item(ii).SyntaxPosition = jj
            ' Domain and Server name each other. Domain's strings use the Server switch \\, and
            ' Server's strings use the display name Domain. Renaming either one means updating the
            ' other's strings.
            .Item(ii).DependencyPolicies = "\\^14~0"
            .Item(ii).ExclusiveList = "\\-"
            sitm = InitializeMyCommandItem()

            ' Server name
            ii = ii + 1     ' adjust for 0 based items
            jj = jj + 1     ' adjust for 0 based items

            sitm.Index = ii
            sitm.DisplayName = "Server"
            sitm.Switch = "\\"              ' Default switch
            sitm.DependencyPolicies = "Domain^14~0"         ' Mutually exclusive with Domain
            sitm.ExclusiveList = "-Domain-"
            sitm.InputControlType = InputControlTypeEnum.TextBox
            ' Server is required here, while Domain keeps the shared default of required as well.
            sitm.IsRequired = True
            ' As in Statistics, the \\ switch and the typed name are meant to form the single
            ' token \\<server>.
            sitm.ConcatenateTextValueToPrevText = True
            ' Server and Emulated Domain share the group 4 colour, while Transport and Domain keep
            ' the shared items' group 2 colour.
            sitm.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            sitm.SyntaxPosition = jj                  '# syntax position indicator
            ReDim Preserve .Item(ii)
            .Item(ii) = sitm
            sitm = InitializeMyCommandItem()

            ' Emulated Domain
            ii = ii + 1     ' adjust for 0 based items
            jj = jj + 1     ' adjust for 0 based items
            sitm.Index = ii
            sitm.DisplayName = "Emulated Domain"
            sitm.InputControlType = InputControlTypeEnum.TextBox
            sitm.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
            ' Emulated Domain follows Server at position 6, matching \\<server>
            ' [<emulated_domain>] in the syntax above.
            sitm.SyntaxPosition = jj       '# syntax position indicator
            ReDim Preserve .Item(ii)
            .Item(ii) = sitm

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
            ' Help takes the last position, 7, after all four inputs.
            cmdHelp.SyntaxPosition = jj      '# syntax position indicator
            ReDim Preserve .Item(ii)
            .Item(ii) = cmdHelp
            ' Count is the final ii + 1, which is 5, set after the last item.
            .Count = ii + 1

            '*************  Pass the new collectiont to the return object
        End With
        InitializeBrowStatTickleData = browserTickleSubCommands

    End Function
End Module
