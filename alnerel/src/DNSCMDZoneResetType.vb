''' <summary>
''' Builds the leaf parameter list for DNSCMD /ZoneResetType, which DNSCMDZoneReset stores as the
''' sub-commands of its Type choice. Eight slots hold the shared item from
''' InitializeDNSCMDServerSharedSwitchData, a required zone name, a required zone type combo box,
''' master addresses, a file name, overwrite options, a directory partition combo box and help.
''' Items are written through a single helper variable that is renewed before each block.
''' SyntaxPosition runs from 6 to 12 in slot order.
''' </summary>
Module DNSCMDZoneResetType

    Public Function InitializeDNSCMDZoneResetTypeData() As MyCommandItemCollection
        Dim myCICollection As New MyCommandItemCollection

        '*************************************************************************
        '
        '/ZoneResetType
        Dim myCommandItem_0 As MyCommandItem

        With myCICollection
            ' Eight slots: a ReDim bound of 7 gives indices 0 to 7, matching .Item(0) to .Item(7)
            ' below.
            .Count = 8
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1: no slot is selected at the start.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "DNSCMD /ZoneResettype"

            .Item(0) = InitializeDNSCMDServerSharedSwitchData()


            '********************************************************************
            '
            'Zone Name
            myCommandItem_0 = New MyCommandItem
            With myCommandItem_0
                ' The zone name sits at SyntaxPosition 6, one past the 5 given to the parent's
                ' /zoneresettype item.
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
            'Zone Type
            myCommandItem_0 = New MyCommandItem
            ' The helper variable got a New item before this block, so nothing set on the zone
            ' name item, such as IsRequired or AutoQuote, is carried into this one.
            With myCommandItem_0
                .Index = 2
                .DisplayName = "Zone Type"
                .InputControlType = InputControlTypeEnum.ComboBox
                ' Seven zone types: Count 7 makes the ReDim bound 6, so entries 0 to 6 are
                ' written, the DS variants first and then the plain ones. Adding a type means
                ' raising Count before writing the new entry, or Item(7) throws
                ' IndexOutOfRangeException.
                .ComboBoxItems.Count = 7
                ReDim .ComboBoxItems.Item(.ComboBoxItems.Count - 1)
                .ComboBoxItems.Item(0).DisplayName = "DSForwarder"
                .ComboBoxItems.Item(0).Switch = "/dsforwarder"

                .ComboBoxItems.Item(1).DisplayName = "DSPrimary"
                .ComboBoxItems.Item(1).Switch = "/dsprimary"

                .ComboBoxItems.Item(2).DisplayName = "DSStub"
                .ComboBoxItems.Item(2).Switch = "/dsstub"


                .ComboBoxItems.Item(3).DisplayName = "Forwarder"
                .ComboBoxItems.Item(3).Switch = "/forwarder"

                .ComboBoxItems.Item(4).DisplayName = "Primary"
                .ComboBoxItems.Item(4).Switch = "/primary"


                .ComboBoxItems.Item(5).DisplayName = "Secondary"
                .ComboBoxItems.Item(5).Switch = "/secondary"

                .ComboBoxItems.Item(6).DisplayName = "Stub"
                .ComboBoxItems.Item(6).Switch = "/stub"

                .ForceTextValueColorToSwitchColor = True
                .ForceTextValueColorToSwitchColor = True
                ' Both the zone name and the zone type are marked required in this list.
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 7
            End With
            .Item(2) = myCommandItem_0
            '********************************************************************
            '
            'Master IP Address(es)
            myCommandItem_0 = New MyCommandItem
            With myCommandItem_0
                .Index = 3
                .DisplayName = "Master IP Address(es)"
                ' Master addresses: free text with no switch, at SyntaxPosition 8 right after the
                ' type.
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 8
            End With
            .Item(3) = myCommandItem_0
            '********************************************************************
            '
            'File Name
            myCommandItem_0 = New MyCommandItem
            With myCommandItem_0
                .Index = 4
                .DisplayName = "File Name"
                ' Unlike the /ZoneExport file name, this item carries its own /file switch, and it
                ' uses the save-file browse dialog.
                .Switch = "/file"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .BrowseDialogType = BrowseDialogTypeStruct.FileSave
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 9
            End With
            .Item(4) = myCommandItem_0
            '********************************************************************
            '
            'Overwrite Options
            myCommandItem_0 = New MyCommandItem
            With myCommandItem_0
                .Index = 5
                .DisplayName = "Overwrite Options"
                .InputControlType = InputControlTypeEnum.ComboBox
                ' Two overwrite choices: Count 2 gives a ReDim bound of 1, so entries 0 and 1 are
                ' written.
                .ComboBoxItems.Count = 2
                ReDim .ComboBoxItems.Item(.ComboBoxItems.Count - 1)
                .ComboBoxItems.Item(0).DisplayName = "OverWrite_Memory"
                .ComboBoxItems.Item(0).Switch = "/overwrite_mem"

                .ComboBoxItems.Item(1).DisplayName = "OverWrite_DS"
                .ComboBoxItems.Item(1).Switch = "/overwrite_ds"

                .ForceTextValueColorToSwitchColor = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 10
            End With
            .Item(5) = myCommandItem_0
            '********************************************************************
            '
            'Directory Partition FQDN
            myCommandItem_0 = New MyCommandItem
            With myCommandItem_0
                .Index = 6
                .DisplayName = "Directory Partition FQDN"
                ' This item has a switch of its own as well as three combo entries that each have
                ' a switch, so both levels are configured.
                .Switch = "/directorypartition"
                .InputControlType = InputControlTypeEnum.ComboBox
                ' Three partitions: Count 3 gives a ReDim bound of 2, so entries 0 to 2 are
                ' written.
                .ComboBoxItems.Count = 3
                ReDim .ComboBoxItems.Item(.ComboBoxItems.Count - 1)
                .ComboBoxItems.Item(0).DisplayName = "Domain"
                .ComboBoxItems.Item(0).Switch = "/domain"


                .ComboBoxItems.Item(1).DisplayName = "Forest"
                .ComboBoxItems.Item(1).Switch = "/forest"

                .ComboBoxItems.Item(2).DisplayName = "Legacy"
                .ComboBoxItems.Item(2).Switch = "/legacy"


                .AutoQuote = True
                .ForceTextValueColorToSwitchColor = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                .SyntaxPosition = 11
            End With
            .Item(6) = myCommandItem_0
            '********************************************************************
            '
            'Help
            myCommandItem_0 = New MyCommandItem
            With myCommandItem_0
                ' With Index 7 and SyntaxPosition 12, help remains last in both slot and position
                ' order.
                .Index = 7
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 12
            End With
            .Item(7) = myCommandItem_0
            '********************************************************************


            Return myCICollection
        End With
        '
        '/ZoneResetType
        '
        '*************************************************************************
    End Function
End Module
