Module BrowStat_GetMaster
    '--- Browstat GetMaster command ---
    '   Syntax:
    '      browstat [<domain> <emulated_server>] getmaster
    '  Parameters:
    '        domain
    '		 Indicates that the value being supplied is the domain
    '        name. The value follows other than those indicated and/or are
    '        to be displayed for this domain by specifying the appropriate
    '        \Domain\Server value.
    '	 emulated_server
    '		 Specifies the name of the server
    '		 which is involved in the election. Servers do not have to be
    '        running when they are emulated, although an error will be
    '        generated if the specified emulated server is actually running
    '        and attempts to participate in the election. Using the browser
    '        services to force a browser election will cause servers that
    '        should be browser masters to send announcements that are
    '        forced backup and browser service is
    '        stopped this is what is shown as backup.
    '	 getmaster
    '		 Returns the name of the server that is
    '        currently the master browser for the specified "domain".
    '******* END OF SYNTAX DEFINITION


    Function InitializeBrowStatGetMasterData() As MyCommandItemCollection

        '*****************************************************'
        '* NOTE: I want to create a single object, add data  *'
        '* to that onbject - which added data to the return obj *'
        '                                                   *'
        Dim browserGetMasterSubCommands As MyCommandItemCollection
        ' '
        With browserGetMasterSubCommands
            ' Builds the GetMaster leaf list. ii is the next slot and jj the next syntax position,
            ' starting at 3. Result: Transport 0/3, Domain 1/4, Help 2/5, Count 3.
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
            .Item(ii).Index = ii
            .Item(ii).SyntaxPosition = jj

            ii = ii + 1     ' adjust for 0 based items
            jj = jj + 1     ' adjust for 0 based items

            ReDim Preserve .Item(ii)
            ' Domain keeps the shared default IsRequired = True here.
            .Item(ii) = InitializeBrowstatDomainSharedSwitchData()
            .Item(ii).Index = ii
            .Item(ii).SyntaxPosition = jj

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
        InitializeBrowStatGetMasterData = browserGetMasterSubCommands

    End Function
End Module
