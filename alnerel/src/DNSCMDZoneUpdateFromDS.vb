''' <summary>
''' Produces the three-item option list for "DNSCMD /UpdateFromDS": the shared server item first,
''' then a required, auto-quoted zone name text box, then a help entry. It follows the same fixed
''' layout as the other DNSCMD zone modules, with the branch flagged as ending here and no item
''' selected.
''' </summary>
Module DNSCMDZoneUpdateFromDS

    Function InitializeDNSCMDZoneUpdateFromDSData() As MyCommandItemCollection

        InitializeDNSCMDZoneUpdateFromDSData.Count = 3
        ' With Count fixed at 3, the ReDim yields indices 0 to 2, and each index is assigned
        ' exactly once below.
        ReDim InitializeDNSCMDZoneUpdateFromDSData.Item(InitializeDNSCMDZoneUpdateFromDSData.Count - 1)
        InitializeDNSCMDZoneUpdateFromDSData.ExtractDataOfSelectedItemOnly = False
        InitializeDNSCMDZoneUpdateFromDSData.IsEndOfBranch = True
        InitializeDNSCMDZoneUpdateFromDSData.CurrentlySelectedItemIndex = -1
        InitializeDNSCMDZoneUpdateFromDSData.ParentName = "DNSCMD /UpdateFromDS"

        ' Reusing the shared server builder keeps the server item identical across the DNSCMD
        ' commands that start with it.
        InitializeDNSCMDZoneUpdateFromDSData.Item(0) = _DNSCMD_Server_shared_switch.InitializeDNSCMDServerSharedSwitchData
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
        InitializeDNSCMDZoneUpdateFromDSData.Item(1) = ZoneNameItem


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
        InitializeDNSCMDZoneUpdateFromDSData.Item(2) = HelpItem
    End Function


End Module
