Module BrowStat_Elect
    '--- Browstat Elect command ---
    '    Syntax:
    '     browstat [<domain> <emulated_server>] elect
    '   Parameters:
    '  	 domain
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
    '	 elect
    '		 Forces a browser election on the specified
    '        trans port. The emulated domain specified must have at least
    '        one browser that is running, or else the election will fail due
    '        to timeout. When only one browser is available on a trans port,
    '        browser may decide not to run an election at all because it is
    '        already aware that only a single browser exists.
    '******* END OF SYNTAX DEFINITION

    Function InitializeBrowStatElectData() As MyCommandItemCollection

        '*****************************************************'
        '* NOTE: I want to create a single object, add data  *'
        '* to that onbject - which added data to the return obj *'
        '                                                   *'
        Dim browserElectSubCommands As MyCommandItemCollection
        ' '
        With browserElectSubCommands
            ' Builds the Elect leaf list. ii is the next 0-based slot and jj the next syntax
            ' position. jj starts at 3, since position 2 is the sub-command. Result: Transport
            ' 0/3, Domain 1/4, Emulated Domain 2/5, Help 3/6, Count 4.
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

            ' ReDim Preserve grows the array to ii + 1 slots and keeps the earlier items. It must
            ' run before .Item(ii) is written, or the index is out of range.
            ReDim Preserve .Item(ii)
            .Item(ii) = InitializeBrowstatTransportSharedSwitchData()
            ' The shared item arrives with its own Index and SyntaxPosition, and both are reset to
            ' this list's slot and position.
            .Item(ii).Index = ii
            .Item(ii).SyntaxPosition = jj

            ii = ii + 1     ' adjust for 0 based items
            jj = jj + 1     ' adjust for 0 based items

            ReDim Preserve .Item(ii)
            ' Domain keeps the shared default IsRequired = True here, unlike in GetBList and
            ' Status.
            .Item(ii) = InitializeBrowstatDomainSharedSwitchData()
            .Item(ii).Index = ii
            .Item(ii).SyntaxPosition = jj

            sitm = InitializeMyCommandItem()
            ' Emulated Domain
            ii = ii + 1     ' adjust for 0 based items
            jj = jj + 1     ' adjust for 0 based items
            sitm.Index = ii
            sitm.DisplayName = "Emulated Domain"
            sitm.InputControlType = InputControlTypeEnum.TextBox
            sitm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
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
            cmdHelp.SyntaxPosition = jj      '# syntax position indicator
            ReDim Preserve .Item(ii)
            .Item(ii) = cmdHelp
            ' Count is set once, after the last item, as the final ii + 1.
            .Count = ii + 1

            '*************  Pass the new collectiont to the return object
        End With
        InitializeBrowStatElectData = browserElectSubCommands

    End Function
End Module
