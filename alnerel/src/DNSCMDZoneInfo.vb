''' <summary>
''' Builds the DNSCMD /ZoneInfo parameter list and returns a new collection on each call. Slot 0 is
''' the item from InitializeDNSCMDServerSharedSwitchData, followed by a required zone name text box,
''' a property combo box and a help item last. In each hand-built slot the Index equals the array
''' position, and SyntaxPosition rises 5, 6, 7 after the shared slot.
''' </summary>
Module DNSCMDZoneInfo

    Public Function InitializeDNSCMDZoneInfoData() As MyCommandItemCollection
        Dim myCICollection As New MyCommandItemCollection

        '*************************************************************************
        '
        '/ZoneInfo
        Dim myCommandItem_0 As MyCommandItem

        With myCICollection
            ' Four slots: ReDim .Item(.Count - 1) sizes the array to indices 0 to 3. Count and the
            ' number of .Item(n) assignments below must change together.
            .Count = 4
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 is not a valid slot index, so no item starts out selected.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "DNSCMD /ZoneInfo"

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
            ' The finished item is stored here. The variable then gets a New item before the next
            ' block, so the next slot does not carry over this one's settings.
            .Item(1) = myCommandItem_0
            '********************************************************************
            '
            'Property
            myCommandItem_0 = New MyCommandItem
            With myCommandItem_0
                .Index = 2
                .DisplayName = "Property"
                .InputControlType = InputControlTypeEnum.ComboBox
                ' Nine properties: Count 9 makes the ReDim bound 8, and entries 0 through 8 each
                ' pair a display name with its lowercase switch. To add a property, raise this
                ' count first; otherwise writing Item(9) throws IndexOutOfRangeException.
                .ComboBoxItems.Count = 9
                ReDim .ComboBoxItems.Item(.ComboBoxItems.Count - 1)
                .ComboBoxItems.Item(0).DisplayName = "Aging"
                .ComboBoxItems.Item(0).Switch = "/aging"

                .ComboBoxItems.Item(1).DisplayName = "AllowNSRecordsAutoCreation"
                .ComboBoxItems.Item(1).Switch = "/allownsrecordsautocreation"

                .ComboBoxItems.Item(2).DisplayName = "AllowUpdate"
                .ComboBoxItems.Item(2).Switch = "/allowupdate"

                .ComboBoxItems.Item(3).DisplayName = "DSIntegrated"
                .ComboBoxItems.Item(3).Switch = "/dsintegrated"

                .ComboBoxItems.Item(4).DisplayName = "ForwarderSlave"
                .ComboBoxItems.Item(4).Switch = "/forwarderslave"

                .ComboBoxItems.Item(5).DisplayName = "ForwarderTimeOut"
                .ComboBoxItems.Item(5).Switch = "/forwardertimeout"

                .ComboBoxItems.Item(6).DisplayName = "NoRefreshInterval"
                .ComboBoxItems.Item(6).Switch = "/norefreshinterval"

                .ComboBoxItems.Item(7).DisplayName = "RefreshInterval"
                .ComboBoxItems.Item(7).Switch = "/refreshinterval"

                .ComboBoxItems.Item(8).DisplayName = "SecureSecondaries"
                .ComboBoxItems.Item(8).Switch = "/securesecondaries"

                .AutoQuote = True
                .ForceTextValueColorToSwitchColor = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 6
            End With
            .Item(2) = myCommandItem_0
            '********************************************************************
            '
            'Help
            myCommandItem_0 = New MyCommandItem
            With myCommandItem_0
                ' Help takes the last slot, with Index 3 and SyntaxPosition 7, the help background
                ' colour, and it is flagged to execute on double-click instead of taking typed
                ' input.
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
        '/ZoneInfo
        '
        '*************************************************************************
    End Function
End Module
