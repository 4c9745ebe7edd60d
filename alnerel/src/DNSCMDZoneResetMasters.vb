''' <summary>
''' Builds the leaf parameter list for DNSCMD /ZoneResetMasters, which DNSCMDZoneReset stores as the
''' sub-commands of its Masters choice. Five slots hold the shared item from
''' InitializeDNSCMDServerSharedSwitchData, a required zone name, a /local check box, a text box for
''' server addresses and the help item. SyntaxPosition runs from 6 to 9, one step after the parent
''' choice's 5.
''' </summary>
Module DNSCMDZoneResetMasters
    Public Function InitializeDNSCMDZoneResetMastersData() As MyCommandItemCollection
        Dim myCICollection As New MyCommandItemCollection

        '*************************************************************************
        '
        '/ZoneResetMasters
        Dim myCommandItem_0 As MyCommandItem

        With myCICollection
            ' Five slots, indices 0 to 4 after the ReDim to Count - 1. Every .Item(n) below must
            ' stay within this bound.
            .Count = 5
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1: no slot chosen yet.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "DNSCMD /ZoneResetMasters"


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

                .SyntaxPosition = 6
            End With
            .Item(1) = myCommandItem_0
            '********************************************************************
            '
            'Local
            myCommandItem_0 = New MyCommandItem
            With myCommandItem_0
                .Index = 2
                .DisplayName = "Local"
                ' A check box tied to the /local switch, placed before the server addresses by
                ' SyntaxPosition 7 versus 8.
                .InputControlType = InputControlTypeEnum.CheckBox
                .Switch = "/local"
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
            .Item(2) = myCommandItem_0
            '********************************************************************
            '
            'Server IP(s)
            myCommandItem_0 = New MyCommandItem
            With myCommandItem_0
                .Index = 3
                .DisplayName = "Server IP(s)"
                ' A free text item with neither Switch nor AutoQuote, unlike the zone name above
                ' it.
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8
            End With
            .Item(3) = myCommandItem_0
            '********************************************************************
            '
            'Help
            myCommandItem_0 = New MyCommandItem
            With myCommandItem_0
                ' Index 4 and SyntaxPosition 9 keep Help last in both slot and position order.
                .Index = 4
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 9
            End With
            .Item(4) = myCommandItem_0
            '********************************************************************


            Return myCICollection
        End With
        '
        '/ZoneResetMasters
        '
        '*************************************************************************
    End Function
End Module
