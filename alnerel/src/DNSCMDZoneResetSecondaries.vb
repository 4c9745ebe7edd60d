''' <summary>
''' Builds the leaf parameter list for DNSCMD /ZoneResetSecondaries, which DNSCMDZoneReset uses as
''' the sub-commands of its Secondaries choice. Seven slots hold the shared item from
''' InitializeDNSCMDServerSharedSwitchData, a required zone name, a security combo box with its
''' address box, a notify combo box with its address box, and the help item. Each pair is laid out
''' with the choice first and the addresses second. SyntaxPosition runs from 6 to 11, after the
''' parent's 5.
''' </summary>
Module DNSCMDZoneResetSecondaries

    Public Function InitializeDNSCMDZoneResetSecondariesData() As MyCommandItemCollection
        Dim myCICollection As New MyCommandItemCollection

        '*************************************************************************
        '
        '/ZoneResetSecondaries
        Dim myCommandItem_0 As MyCommandItem

        With myCICollection
            ' Seven slots: a ReDim bound of 6 gives indices 0 to 6, one for each .Item assignment
            ' below.
            .Count = 7
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 means no slot is selected at the start.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "DNSCMD /ZoneResetSecondaries"

            .Item(0) = InitializeDNSCMDServerSharedSwitchData()


            '********************************************************************
            '
            'Zone Name
            myCommandItem_0 = New MyCommandItem
            ' The zone name is the first required input, at SyntaxPosition 6, one past the
            ' parent's /zoneresetsecondaries item at 5.
            With myCommandItem_0
                .Index = 1
                .DisplayName = "Zone Name"
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 6
            End With
            .Item(1) = myCommandItem_0
            '********************************************************************
            '
            'Security
            myCommandItem_0 = New MyCommandItem
            With myCommandItem_0
                .Index = 2
                .DisplayName = "Security"
                ' Four security choices: Count 4 gives a ReDim bound of 3, and entries 0 to 3 each
                ' pair a display name with its switch. Only the display text marks NonSecure as
                ' the default.
                .InputControlType = InputControlTypeEnum.ComboBox
                .ComboBoxItems.Count = 4
                ReDim .ComboBoxItems.Item(.ComboBoxItems.Count - 1)
                .ComboBoxItems.Item(0).DisplayName = "NoZoneTransfer"
                .ComboBoxItems.Item(0).Switch = "/noxfr"

                .ComboBoxItems.Item(1).DisplayName = "NonSecure (Default)"
                .ComboBoxItems.Item(1).Switch = "/nonsecure"

                .ComboBoxItems.Item(2).DisplayName = "SecureNameServer"
                .ComboBoxItems.Item(2).Switch = "/securens"

                .ComboBoxItems.Item(3).DisplayName = "SecureList"
                .ComboBoxItems.Item(3).Switch = "/securelist"

                .ForceTextValueColorToSwitchColor = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 7
            End With
            .Item(2) = myCommandItem_0
            '********************************************************************
            '
            'Secondary IP Address(es)
            myCommandItem_0 = New MyCommandItem
            ' Addresses for the security choice, placed right after it at SyntaxPosition 8; this
            ' item has no switch of its own.
            With myCommandItem_0
                .Index = 3
                .DisplayName = "Secondary IP Address(es)"
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 8
            End With
            .Item(3) = myCommandItem_0
            '********************************************************************
            '
            'Notify
            myCommandItem_0 = New MyCommandItem
            With myCommandItem_0
                .Index = 4
                .DisplayName = "Notify"
                ' Three notify choices: Count 3 gives a ReDim bound of 2, so entries 0 to 2 are
                ' written. Adding a fourth needs Count raised first, or Item(3) throws
                ' IndexOutOfRangeException.
                .InputControlType = InputControlTypeEnum.ComboBox
                .ComboBoxItems.Count = 3
                ReDim .ComboBoxItems.Item(.ComboBoxItems.Count - 1)
                .ComboBoxItems.Item(0).DisplayName = "NoNotify"
                .ComboBoxItems.Item(0).Switch = "/nonotify"

                .ComboBoxItems.Item(1).DisplayName = "Notify"
                .ComboBoxItems.Item(1).Switch = "/notify"

                .ComboBoxItems.Item(2).DisplayName = "NotifyList"
                .ComboBoxItems.Item(2).Switch = "/notifylist"

                .ForceTextValueColorToSwitchColor = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 9
            End With
            .Item(4) = myCommandItem_0
            '********************************************************************
            '
            'Notify IP Address(es)
            myCommandItem_0 = New MyCommandItem
            ' Addresses for the notify choice, at SyntaxPosition 10 right after it. Like the other
            ' address box, it carries no switch.
            With myCommandItem_0
                .Index = 5
                .DisplayName = "Notify IP Address(es)"
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 10
            End With
            .Item(5) = myCommandItem_0
            '********************************************************************
            '
            'Help
            myCommandItem_0 = New MyCommandItem
            With myCommandItem_0
                ' Help stays in the final slot. Inserting a new option means shifting this Index
                ' and SyntaxPosition and raising Count.
                .Index = 6
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 11
            End With
            .Item(6) = myCommandItem_0
            '********************************************************************


            Return myCICollection
        End With
        '
        '/ZoneResetSecondaries
        '
        '*************************************************************************
    End Function
End Module
