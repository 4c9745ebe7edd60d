Module BrowStat_Statistics
    '--- Browstat Statistics command ---
    '   Syntax:
    '        browstat \\<server> statistics
    '   Parameters:
    '        \\server
    '        Specifies the name of the Windows Server–based computer on
    '         which browser statistics is to be checked.
    '        statistics
    '         Displays browser statistics for the specified Windows
    '         Server-based computer.
    '******* END OF SYNTAX DEFINITION


    Function InitializeBrowStatStatisticsData() As MyCommandItemCollection

        '*****************************************************'
        '* NOTE: I want to create a single object, add data  *'
        '* to that onbject - which added data to the return obj *'
        '                                                   *'
        Dim browserStatisticsSubCommands As MyCommandItemCollection
        ' '
        With browserStatisticsSubCommands
            ' Builds the Statistics leaf list without shared items. Result: Computer 0/3, Reset
            ' 1/4, Help 2/5, Count 3.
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
            ' Server name
            ii = ii + 1     ' adjust for 0 based items
            jj = jj + 1     ' adjust for 0 based items

            sitm.Index = ii
            sitm.DisplayName = "Computer"
            ' The \\ switch and the typed name are meant to form the single token \\<server> shown
            ' in the syntax above. ConcatenateTextValueToPrevText is set for that.
            sitm.Switch = "\\"              ' Default toggle switch
            sitm.InputControlType = InputControlTypeEnum.TextBox
            sitm.ConcatenateTextValueToPrevText = True
            sitm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            sitm.SyntaxPosition = jj                  '# syntax position indicator
            ' ReDim Preserve adds one slot and keeps earlier items. It must come before the slot
            ' is written.
            ReDim Preserve .Item(ii)
            .Item(ii) = sitm

            sitm = InitializeMyCommandItem()
            ' statistics command item
            ii = ii + 1     ' adjust for 0 based items
            jj = jj + 1     ' adjust for 0 based items

            sitm.Index = ii
            sitm.DisplayName = "Reset"
            ' The switch is the plain word reset, not a dash option.
            sitm.Switch = "reset"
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
        InitializeBrowStatStatisticsData = browserStatisticsSubCommands

    End Function
End Module
