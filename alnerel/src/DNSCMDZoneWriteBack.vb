''' <summary>
''' Sets up the option list for "DNSCMD /WriteBack" as three fixed slots: the shared server item, a
''' required zone name and a help item. Nothing is selected at the start, and the branch ends here,
''' so this list has no child lists.
''' </summary>
Module DNSCMDZoneWriteBack

    Function InitializeDNSCMDZoneWriteBackData() As MyCommandItemCollection

        InitializeDNSCMDZoneWriteBackData.Count = 3
        ' Count - 1 is the upper bound, so Count 3 allocates exactly the three slots filled below;
        ' adding an item means raising Count too.
        ReDim InitializeDNSCMDZoneWriteBackData.Item(InitializeDNSCMDZoneWriteBackData.Count - 1)
        InitializeDNSCMDZoneWriteBackData.ExtractDataOfSelectedItemOnly = False
        InitializeDNSCMDZoneWriteBackData.IsEndOfBranch = True
        InitializeDNSCMDZoneWriteBackData.CurrentlySelectedItemIndex = -1
        InitializeDNSCMDZoneWriteBackData.ParentName = "DNSCMD /WriteBack"

        InitializeDNSCMDZoneWriteBackData.Item(0) = _DNSCMD_Server_shared_switch.InitializeDNSCMDServerSharedSwitchData
        '*******************************ITEM 2
        Dim ZoneNameItem As MyCommandItem
        With ZoneNameItem
            .Index = 1
            .DisplayName = "Zone Name"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 5

        End With
        InitializeDNSCMDZoneWriteBackData.Item(1) = ZoneNameItem


        ' The help item takes the last index and the highest SyntaxPosition, 6, so it sorts after
        ' the zone name at 5.
        Dim HelpItem As MyCommandItem
        With HelpItem
            .Index = 2
            .DisplayName = "Help"
            .Switch = "/?"

            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 6


        End With
        InitializeDNSCMDZoneWriteBackData.Item(2) = HelpItem
    End Function


End Module
