''' <summary>
''' Builds the branch level for DNSCMD /ZoneReset: four choices, each naming a reset switch and
''' holding the full child collection returned by its own module's initializer. Unlike the leaf
''' lists, it fills the array elements directly instead of through a helper variable, sets
''' ExtractDataOfSelectedItemOnly True and leaves IsEndOfBranch unset. Calling it therefore also
''' builds all four child collections.
''' </summary>
Module DNSCMDZoneReset
    Public Function InitializeDNSCMDZoneResetData() As MyCommandItemCollection
        Dim myCICollection As New MyCommandItemCollection

        '*************************************************************************
        '
        '/ZoneReset

        With myCICollection
            ' An upper bound of 3 gives four elements, indices 0 to 3, which is why Count is 4.
            ' Here the array is created before Count is set, the reverse of the leaf modules.
            .Item = New MyCommandItem(3) {}
            .Count = 4
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "DNSCMD /ZoneReset"


            '*************************************************************************
            '
            '/ZoneResetMasters
            .Item(0).DisplayName = "Masters"
            .Item(0).Description = "Change the master servers that provide zone transfer information to a secondary zone"
            ' All four choices share SyntaxPosition 5. The child lists from
            ' DNSCMDZoneResetMasters, DNSCMDZoneResetSecondaries and DNSCMDZoneResetType number
            ' their own items from 6 upward.
            .Item(0).SyntaxPosition = 5
            .Item(0).Switch = "/zoneresetmasters"
            ' Index starts at 0 here because no shared item occupies slot 0 at this level.
            .Item(0).Index = 0
            ' The child collection is built now, once per call to this function, and stored in the
            ' item.
            .Item(0).SubCommandsCollection = DNSCMDZoneResetMasters.InitializeDNSCMDZoneResetMastersData()
            '
            '/ZoneResetMasters
            '
            '*************************************************************************


            '*************************************************************************
            '
            '/ZoneResetScavengeServers
            .Item(1).DisplayName = "Scavenge servrs"
            .Item(1).Description = "Change the servers that can scavenge a zone"
            .Item(1).Switch = "/zoneresetscavengeservers"
            .Item(1).SyntaxPosition = 5
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = DNSCMDZoneResetScavengeServers.InitializeDNSCMDZoneResetScavengeServersData()
            '
            '/ZoneResetScavengeServers
            '
            '*************************************************************************


            '*************************************************************************
            '
            '/ZoneResetSecondaries
            .Item(2).DisplayName = "Secondaries"
            .Item(2).Description = "Reset secondary information for a zone"
            .Item(2).Switch = "/zoneresetsecondaries"
            .Item(2).SyntaxPosition = 5
            .Item(2).Index = 2
            .Item(2).SubCommandsCollection = DNSCMDZoneResetSecondaries.InitializeDNSCMDZoneResetSecondariesData()
            '
            '/ZoneResetSecondaries
            '
            '*************************************************************************


            '*************************************************************************
            '
            '/ZoneResetType
            .Item(3).DisplayName = "Type"
            .Item(3).Description = "Change the zone type"
            .Item(3).Switch = "/zoneresettype"
            .Item(3).SyntaxPosition = 5
            .Item(3).Index = 3
            .Item(3).SubCommandsCollection = DNSCMDZoneResetType.InitializeDNSCMDZoneResetTypeData()
            '
            '/ZoneResetType
            '
            '*************************************************************************


            Return myCICollection
        End With
        '
        '/ZoneReset
        '
        '*************************************************************************
    End Function
End Module
