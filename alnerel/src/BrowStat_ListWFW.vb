Module BrowStat_ListWFW
    '--- Browstat ListWFW command ---
    '    Syntax:
    '     browstat <domain> ListWfw
    '   Parameters:
    '        domain
    '		 Indicates that the value being supplied is the domain
    '        name. The value follows other than those indicated and/or are
    '        to be displayed for this domain by specifying the appropriate
    '        \Domain\Server value.
    '       ListWfw
    '            List all workgroups that have more than a "few"
    '            Windows-based systems (Windows 3.0 or later) in them.
    '            Domain Master Browser services will have to be running
    '            for this to work, otherwise "diskconfig is unknown".

    '    Examples:
    '    To display all workgroups containing Windows systems, type the following command line:
    '       BROWSTAT ListWfw

    '******* END OF SYNTAX DEFINITION

    Function InitializeBrowStatListWFWData() As MyCommandItemCollection

        '*****************************************************'
        '* NOTE: I want to create a single object, add data  *'
        '* to that onbject - which added data to the return obj *'
        '                                                   *'
        Dim browserListWFWSubCommands As MyCommandItemCollection
        ' '
        With browserListWFWSubCommands
            ' Builds the ListWFW leaf list. The syntax has no transport, so Domain takes slot 0
            ' and position 3. Help follows at 1/4, and Count is 2.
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
            ' Domain keeps the shared default IsRequired = True, matching browstat <domain>
            ' ListWfw.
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
        InitializeBrowStatListWFWData = browserListWFWSubCommands

    End Function
End Module
