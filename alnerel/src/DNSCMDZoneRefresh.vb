''' <summary>
''' Builds the DNSCMD /ZoneRefresh parameter list in three slots: the item from
''' InitializeDNSCMDServerSharedSwitchData, a required zone name text box at SyntaxPosition 5, and
''' help at 6. Each call returns a freshly built collection.
''' </summary>
Module DNSCMDZoneRefresh

    Public Function InitializeDNSCMDZoneRefreshData() As MyCommandItemCollection
        Dim myCICollection As New MyCommandItemCollection

        '*************************************************************************
        '
        '/ZoneRefresh
        Dim myCommandItem_0 As MyCommandItem

        With myCICollection
            ' Count 3 and ReDim bound 2 give slots 0 to 2. A fourth .Item write would throw unless
            ' Count is raised first.
            .Count = 3
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' Starts with no selection, since -1 is below slot 0.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "DNSCMD /ZoneRefresh"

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
            'Help
            myCommandItem_0 = New MyCommandItem
            With myCommandItem_0
                ' Help's Index 2 equals its slot, and SyntaxPosition 6 keeps it after the zone
                ' name.
                .Index = 2
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 6
            End With
            .Item(2) = myCommandItem_0
            '********************************************************************


            Return myCICollection
        End With
        '
        '/ZoneRefresh
        '
        '*************************************************************************
    End Function
End Module
