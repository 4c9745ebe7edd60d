''' <summary>
''' Builds the /ZoneResetScavengeServers form: shared switches, a required zone name, the server
''' addresses and help.
''' </summary>
Module DNSCMDZoneResetScavengeServers

    ''' <summary>
    ''' Each call builds a new collection: the shared server switches fill slot 0, and this form's
    ''' own fields follow in slots 1 to 3 with syntax positions 6, 7 and 8.
    ''' </summary>
    Public Function InitializeDNSCMDZoneResetScavengeServersData() As MyCommandItemCollection
        Dim myCICollection As New MyCommandItemCollection

        '*************************************************************************
        '
        '/ZoneResetScavengeServers
        Dim myCommandItem_0 As MyCommandItem

        With myCICollection
            ' Four slots, indices 0 to 3, matching the assignments below.
            .Count = 4
            ' ReDim sizes the array to indices 0 to Count - 1, so assigning a slot past 3 would
            ' throw IndexOutOfRangeException.
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 is outside slots 0 to 3, so no field starts out selected.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "DNSCMD /ZoneResetScavengeServers"

            ' Slot 0 takes whatever InitializeDNSCMDServerSharedSwitchData returns, so the form's
            ' own fields begin at slot 1.
            .Item(0) = InitializeDNSCMDServerSharedSwitchData()


            '********************************************************************
            '
            'Zone Name
            myCommandItem_0 = New MyCommandItem
            With myCommandItem_0
                ' Index matches the array slot it is stored in, here Item(1). Keep both in step
                ' when inserting a field.
                .Index = 1
                .DisplayName = "Zone Name"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                ' Position 6 follows the parent's /zoneresetscavengeservers at 5.
                .SyntaxPosition = 6
            End With
            .Item(1) = myCommandItem_0
            '********************************************************************
            '
            'Server IP(s)
            myCommandItem_0 = New MyCommandItem
            ' myCommandItem_0 is given a New instance before each field, so no setting from the
            ' zone name carries over.
            With myCommandItem_0
                .Index = 2
                .DisplayName = "Server IP(s)"
                .InputControlType = InputControlTypeEnum.TextBox
                ' Has no switch and no AutoQuote, and is not marked required.
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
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
                ' Of this form's fields, only help runs on double-click.
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Help at 8, after every other field.
                .SyntaxPosition = 8
            End With
            .Item(3) = myCommandItem_0
            '********************************************************************


            Return myCICollection
        End With
        '
        '/ZoneResetScavengeServers
        '
        '*************************************************************************
    End Function
End Module
