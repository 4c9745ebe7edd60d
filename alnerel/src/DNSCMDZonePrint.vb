''' <summary>
''' Builds the DNSCMD /ZonePrint parameter list in five slots: the shared item from
''' InitializeDNSCMDServerSharedSwitchData, a required zone name, a detail check box, an output file
''' box and the help item. SyntaxPosition rises from 5 to 8 in slot order, and each hand-built
''' item's Index equals its slot.
''' </summary>
Module DNSCMDZonePrint

    Public Function InitializeDNSCMDZonePrintData() As MyCommandItemCollection
        Dim myCICollection As New MyCommandItemCollection

        '*************************************************************************
        '
        '/ZonePrint
        Dim myCommandItem_0 As MyCommandItem

        With myCICollection
            ' Five slots: a ReDim bound of 4 gives indices 0 to 4, matching the .Item(0) through
            ' .Item(4) assignments.
            .Count = 5
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 selects no slot at the start.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "DNSCMD /ZonePrint"

            .Item(0) = InitializeDNSCMDServerSharedSwitchData()


            '********************************************************************
            '
            'Zone Name
            myCommandItem_0 = New MyCommandItem
            With myCommandItem_0
                .Index = 1
                .DisplayName = "Zone Name"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 5
            End With
            .Item(1) = myCommandItem_0
            '********************************************************************
            '
            'Detail
            myCommandItem_0 = New MyCommandItem
            With myCommandItem_0
                .Index = 2
                .DisplayName = "Detail"
                ' A check box bound to the /detail switch; unlike the text items, it sets no
                ' AutoQuote.
                .InputControlType = InputControlTypeEnum.CheckBox
                .Switch = "/detail"
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 6
            End With
            .Item(2) = myCommandItem_0
            '********************************************************************
            '
            'Output To File
            myCommandItem_0 = New MyCommandItem
            With myCommandItem_0
                .Index = 3
                .DisplayName = "Output To File"
                ' The switch is the command shell's output redirection symbol rather than a DNSCMD
                ' option. The save-file browse dialog fits because the file is a destination.
                .Switch = ">"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .BrowseDialogType = BrowseDialogTypeStruct.FileSave
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 7
            End With
            .Item(3) = myCommandItem_0
            '********************************************************************
            '
            'Help
            myCommandItem_0 = New MyCommandItem
            With myCommandItem_0
                ' Help stays last. Adding an option means inserting it before this slot and
                ' shifting Index, SyntaxPosition and Count.
                .Index = 4
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 8
            End With
            .Item(4) = myCommandItem_0
            '********************************************************************


            Return myCICollection
        End With
        '
        '/ZonePrint
        '
        '*************************************************************************
    End Function
End Module
