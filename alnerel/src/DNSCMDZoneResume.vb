''' <summary>
''' Builds the fixed three-item option list for "DNSCMD /ZoneResume": a shared server item, a
''' required zone name and a help entry. The collection is marked as the end of its branch with no
''' item selected, and the items carry ascending SyntaxPosition values.
''' </summary>
Module DNSCMDZoneResume

    Function InitializeDNSCMDZoneResumeData() As MyCommandItemCollection

        InitializeDNSCMDZoneResumeData.Count = 3
        ' The array bound comes from Count, so Count must be set first: Count 3 gives slots
        ' Item(0) to Item(2), one for each item assigned below.
        ReDim InitializeDNSCMDZoneResumeData.Item(InitializeDNSCMDZoneResumeData.Count - 1)
        InitializeDNSCMDZoneResumeData.ExtractDataOfSelectedItemOnly = False
        InitializeDNSCMDZoneResumeData.IsEndOfBranch = True
        InitializeDNSCMDZoneResumeData.CurrentlySelectedItemIndex = -1
        InitializeDNSCMDZoneResumeData.ParentName = "DNSCMD /ZoneResume"

        ' Slot 0 comes from the shared server builder, so the zone name and help items below take
        ' indices 1 and 2.
        InitializeDNSCMDZoneResumeData.Item(0) = _DNSCMD_Server_shared_switch.InitializeDNSCMDServerSharedSwitchData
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
        InitializeDNSCMDZoneResumeData.Item(1) = ZoneNameItem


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
        InitializeDNSCMDZoneResumeData.Item(2) = HelpItem
    End Function


End Module
