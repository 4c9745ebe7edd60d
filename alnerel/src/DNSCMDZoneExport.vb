''' <summary>
''' Builds the parameter list for the DNSCMD /ZoneExport command and returns a new
''' MyCommandItemCollection on each call. Slot 0 holds whatever
''' InitializeDNSCMDServerSharedSwitchData returns. Slots 1 and 2 hold the zone name and file name
''' inputs, and the last slot is the help item. Count, the array size and the Index values of the
''' hand-built items are kept in step by hand.
''' </summary>
Module DNSCMDZoneExport

    Public Function InitializeDNSCMDZoneExportData() As MyCommandItemCollection
        Dim myCICollection As New MyCommandItemCollection

        '*************************************************************************
        '
        '/ZoneExport
        Dim myCommandItem_0 As MyCommandItem

        With myCICollection
            ' Count must match the array length. ReDim to Count - 1 gives an upper bound of 3, so
            ' the slots are 0 to 3, four items. To add an item, raise Count first, or the new
            ' .Item(4) write throws IndexOutOfRangeException.
            .Count = 4
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 lies outside slots 0 to 3, so the collection starts with no item selected.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "DNSCMD /ZoneExport"

            .Item(0) = InitializeDNSCMDServerSharedSwitchData()


            '********************************************************************
            '
            'Zone Name
            myCommandItem_0 = New MyCommandItem
            With myCommandItem_0
                .Index = 1
                .DisplayName = "Zone Name"
                .InputControlType = InputControlTypeEnum.ComboBox
                ' The combo list has a single entry (Cache), so ComboBoxItems.Count 1 gives a
                ' ReDim bound of 0 and only Item(0) may be written.
                .ComboBoxItems.Count = 1
                ReDim .ComboBoxItems.Item(.ComboBoxItems.Count - 1)
                .ComboBoxItems.Item(0).DisplayName = "Cache"
                .ComboBoxItems.Item(0).Switch = "/cache"
                .AutoQuote = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 5
            End With
            .Item(1) = myCommandItem_0
            '********************************************************************
            '
            'File Name
            myCommandItem_0 = New MyCommandItem
            With myCommandItem_0
                .Index = 2
                .DisplayName = "File Name"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .BrowseDialogType = BrowseDialogTypeStruct.FileSave
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 6
            End With
            .Item(2) = myCommandItem_0
            '********************************************************************
            '
            'Help
            myCommandItem_0 = New MyCommandItem
            With myCommandItem_0
                .Index = 3
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 7
            End With
            .Item(3) = myCommandItem_0
            '********************************************************************


            Return myCICollection
        End With
        '
        '/ZoneExport
        '
        '*************************************************************************
    End Function
End Module
