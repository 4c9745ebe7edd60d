Module BrowStat_GetBList
    '--- Browstat GetBlist command ---
    '   Syntax:
    '    browstat [<domain> <emulated_server>] getblist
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
    '	 getblist
    ' 		 Attempts to pull the list of backup
    '         browsers known to the specified master browser. This will
    '         most likely be requested by the backup browser during its
    '         initialization. However, using Browstat can be used to
    '         display this information. This information can also be
    '         obtained by running net view /list:domain.

    '******* END OF SYNTAX DEFINITION


    Function InitializeBrowStatGetBListData() As MyCommandItemCollection

        '*****************************************************'
        '* NOTE: I want to create a single object, add data  *'
        '* to that onbject - which added data to the return obj *'
        '                                                   *'
        Dim browserGetBListSubCommands As MyCommandItemCollection
        ' '
        With browserGetBListSubCommands
            ' Builds the GetBList leaf list. ii is the next slot and jj the next syntax position,
            ' starting at 3. Result: Transport 0/3, Domain 1/4, Refresh 2/5, Help 3/6, Count 4.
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
            ' Overrides the shared default of True, so Domain may be left empty for this command.
            .Item(ii).IsRequired = False

            sitm = InitializeMyCommandItem()
            ' Refresh command item
            ii = ii + 1     ' adjust for 0 based items
            jj = jj + 1     ' adjust for 0 based items
            sitm.Index = ii
            sitm.DisplayName = "Refresh"
            ' The switch is the plain word refresh, not a dash option.
            sitm.Switch = "refresh"
            sitm.InputControlType = InputControlTypeEnum.CheckBox
            sitm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            sitm.SyntaxPosition = jj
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
            cmdHelp.SyntaxPosition = jj      '# syntax position indicator
            ReDim Preserve .Item(ii)
            .Item(ii) = cmdHelp
            ' Count is the final ii + 1, set after the last item.
            .Count = ii + 1

            '*************  Pass the new collectiont to the return object
        End With
        InitializeBrowStatGetBListData = browserGetBListSubCommands

    End Function
End Module
