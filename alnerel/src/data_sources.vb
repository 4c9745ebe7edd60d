' Builds the option tables behind a command builder for the dnscmd tool, one module per command or
' sub-command, each with a single function that returns a freshly built MyCommandItemCollection.
' Every function sets the collection's Count, sizes its Item array to match with ReDim, sets the
' collection flags, and then fills the slots one by one. Each slot gets a display name, an
' optional switch, an input control, flags, a background colour and a SyntaxPosition, and a "/?"
' help entry always goes in the last slot. Every collection except DNSCMDCreate puts the entry
' from _DNSCMD_Server_shared_switch in slot 0. DNSCMDCreate is a branch: its two entries hold
' sub-collections built by calling two of the other initializers, so those must stay callable from
' it.
Option Strict On


Module DNSCMDConfigZone
    '/config zone name 
    'Configures the zone name switch. Zone name specified must not be a directory partition.

    Public Function InitializeDNSCMDConfigZoneData() As MyCommandItemCollection

        ' A new collection is built on every call, so callers never share item state between two
        ' calls of this function.
        Dim aDNSCMDConfigZone As New MyCommandItemCollection

        ' Count must equal the number of array slots: ReDim Item(10) makes indices 0 through 10,
        ' which is eleven entries, so adding an entry means raising both numbers together.
        aDNSCMDConfigZone.Count = 11
        ReDim aDNSCMDConfigZone.Item(10)

        ' This pairing (False, True) marks a leaf collection, and every leaf module below uses it;
        ' the branching DNSCMDCreate collection instead sets True and leaves IsEndOfBranch unset.
        aDNSCMDConfigZone.ExtractDataOfSelectedItemOnly = False
        aDNSCMDConfigZone.IsEndOfBranch = True

        ' Index 0 is a real entry here (the server switch), so -1 is the only value that can mean
        ' that nothing is selected yet.
        aDNSCMDConfigZone.CurrentlySelectedItemIndex = -1
        aDNSCMDConfigZone.ParentName = "DNSCMD Config"

        ' Slot 0 is filled by the shared initializer rather than by a With block, which is why the
        ' entries written here start at Index 1.
        aDNSCMDConfigZone.Item(0) = _DNSCMD_Server_shared_switch.InitializeDNSCMDServerSharedSwitchData

        ' The zone name has no Switch, so it is a bare value and not a "/name" flag; it is the one
        ' entry here marked as exempt from ExclusiveToAll and the only one in group 3's colour.
        With aDNSCMDConfigZone.Item(1)
            .Index = 1
            .DisplayName = "Zone Name"
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .ExemptFromExclusiveToAll = True
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 5
        End With

        ' Each combo entry pairs visible text with the value kept in its Switch, so choosing
        ' "1-Enable" stores "1". Count 2 is matched by ReDim Item(1), giving slots 0 and 1.
        With aDNSCMDConfigZone.Item(2)
            .Index = 2
            .DisplayName = "Aging"
            .Switch = "/aging"
            .InputControlType = InputControlTypeEnum.ComboBox
            .ComboBoxItems.Count = 2
            ReDim .ComboBoxItems.Item(1)
            .ComboBoxItems.Item(0).DisplayName = "0-Disable"
            .ComboBoxItems.Item(0).Switch = "0"
            .ComboBoxItems.Item(1).DisplayName = "1-Enable"
            .ComboBoxItems.Item(1).Switch = "1"
            ' Every switch entry from slot 2 through slot 9 carries ExclusiveToAll, while the zone
            ' name is exempt and the help entry sets neither flag.
            .ExclusiveToAll = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 6
        End With

        With aDNSCMDConfigZone.Item(3)
            .Index = 3
            .DisplayName = "Allow NS Records Auto Creation"
            ' Unlike /aging and /allowupdate, this switch takes free text, so no value list limits
            ' what is typed.
            .Switch = "/allownsrecordsautocreation"
            .InputControlType = InputControlTypeEnum.TextBox
            .ExclusiveToAll = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7

        End With

        ' Three choices need Count 3 and ReDim Item(2); if one is added without changing both, the
        ' array and the count no longer agree.
        With aDNSCMDConfigZone.Item(4)
            .Index = 4
            .DisplayName = "Allow Update"
            .Switch = "/allowupdate"
            .InputControlType = InputControlTypeEnum.ComboBox
            .ComboBoxItems.Count = 3
            ReDim .ComboBoxItems.Item(2)
            .ComboBoxItems.Item(0).DisplayName = "0-No updates."
            .ComboBoxItems.Item(0).Switch = "0"
            .ComboBoxItems.Item(1).DisplayName = "1-Allow unsecure updates."
            .ComboBoxItems.Item(1).Switch = "1"
            .ComboBoxItems.Item(2).DisplayName = "2-Secure updates only."
            .ComboBoxItems.Item(2).Switch = "2"

            .ExclusiveToAll = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8

        End With

        With aDNSCMDConfigZone.Item(5)
            .Index = 5
            .DisplayName = "Forwarder Slave"
            .Switch = "/forwarderslave"
            .InputControlType = InputControlTypeEnum.TextBox
            .ExclusiveToAll = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9

        End With

        With aDNSCMDConfigZone.Item(6)
            .Index = 6
            .DisplayName = "Forwarder Timeout"
            .Switch = "/forwardertimeout"
            .InputControlType = InputControlTypeEnum.TextBox
            .ExclusiveToAll = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 10

        End With

        With aDNSCMDConfigZone.Item(7)
            .Index = 7
            .DisplayName = "No Refresh Interval"
            .Switch = "/norefreshinterval"
            .InputControlType = InputControlTypeEnum.TextBox
            .ExclusiveToAll = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 11

        End With

        With aDNSCMDConfigZone.Item(8)
            .Index = 8
            .DisplayName = "Refresh Interval"
            .Switch = "/refreshinterval"
            .InputControlType = InputControlTypeEnum.TextBox
            .ExclusiveToAll = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 12

        End With

        With aDNSCMDConfigZone.Item(9)
            .Index = 9
            .DisplayName = "Secure Secondaries"
            .Switch = "/securesecondaries"
            .InputControlType = InputControlTypeEnum.TextBox
            .ExclusiveToAll = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 13

        End With

        ' The help entry sets no InputControlType and takes SyntaxPosition 14, which continues the
        ' run 5 through 13 used by slots 1 to 9, so a new switch added before it must shift this
        ' number.
        With aDNSCMDConfigZone.Item(10)
            .Index = 10
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 14
        End With

        ' The caller receives the filled collection. Nothing is cached in the module, so changes
        ' made to it do not affect later calls.
        Return aDNSCMDConfigZone

    End Function

End Module

Module DNSCMDCreate


    Public Function InitializeDNSCMDCreateData() As MyCommandItemCollection
        ' This collection has no server entry in slot 0; both slots are sub-command choices that
        ' each lead to their own collection.
        Dim aDNSCMDCreate As New MyCommandItemCollection


        ' Here ReDim comes before Count, the reverse of the other modules; either order works so
        ' long as both come before any slot is written.
        ReDim aDNSCMDCreate.Item(1)
        aDNSCMDCreate.Count = 2
        ' True, together with the missing IsEndOfBranch, is what sets this collection apart from
        ' the leaf ones that its entries point to.
        aDNSCMDCreate.ExtractDataOfSelectedItemOnly = True

        ' Both slots are choices, so -1 keeps either of them from looking pre-selected.
        aDNSCMDCreate.CurrentlySelectedItemIndex = -1
        aDNSCMDCreate.ParentName = "DNSCMD"

        ' Both entries share SyntaxPosition 3 because only one of the two sub-commands can appear
        ' at that point.
        aDNSCMDCreate.Item(0).DisplayName = "Built in partitions"
        aDNSCMDCreate.Item(0).SyntaxPosition = 3
        aDNSCMDCreate.Item(0).Switch = "/createbuiltindirectorypartitions"
        aDNSCMDCreate.Item(0).Index = 0
        ' Calling the leaf initializer here builds the whole sub-collection eagerly, each time
        ' InitializeDNSCMDCreateData runs.
        aDNSCMDCreate.Item(0).SubCommandsCollection = DNSCMDCreateBuiltInDirPartitions.InitializeDNSCMDCreateBuiltInDirPartitionsData

        aDNSCMDCreate.Item(1).DisplayName = "Directory partition"
        aDNSCMDCreate.Item(1).Switch = "/createdirectorypartition"
        aDNSCMDCreate.Item(1).SyntaxPosition = 3
        aDNSCMDCreate.Item(1).Index = 1
        ' The second branch is built the same way, from the directory-partition initializer
        ' further down.
        aDNSCMDCreate.Item(1).SubCommandsCollection = DNSCMDCreateDirectoryPartition.InitializeDNSCMDCreateDirectoryPartitionData

        Return aDNSCMDCreate

    End Function

End Module

Module DNSCMDCreateBuiltInDirPartitions


    Public Function InitializeDNSCMDCreateBuiltInDirPartitionsData() As MyCommandItemCollection
        ' A leaf collection of five slots: the shared server entry, three scope checkboxes and
        ' help.
        Dim aDNSCMDCreateBuiltInDirPartitions As New MyCommandItemCollection

        ' Five slots, indices 0 through 4, hence ReDim Item(4).
        aDNSCMDCreateBuiltInDirPartitions.Count = 5
        ReDim aDNSCMDCreateBuiltInDirPartitions.Item(4)
        aDNSCMDCreateBuiltInDirPartitions.ExtractDataOfSelectedItemOnly = False
        aDNSCMDCreateBuiltInDirPartitions.IsEndOfBranch = True
        aDNSCMDCreateBuiltInDirPartitions.CurrentlySelectedItemIndex = -1
        aDNSCMDCreateBuiltInDirPartitions.ParentName = "DNSCMD /CreateBuiltInDirPartitions"

        ' The shared server entry again takes slot 0, ahead of the scope checkboxes.
        aDNSCMDCreateBuiltInDirPartitions.Item(0) = _DNSCMD_Server_shared_switch.InitializeDNSCMDServerSharedSwitchData

        ' Domain, Forest and All Domains are all marked IsRequired, and each one's ExclusiveList
        ' names the other two, so the exclusion runs both ways.
        With aDNSCMDCreateBuiltInDirPartitions.Item(1)
            .Index = 1
            .DisplayName = "Domain"
            .Switch = "/domain"
            .InputControlType = InputControlTypeEnum.CheckBox
            ' The list is one string of switch names, each followed by "-". A fourth scope switch
            ' would have to be added to all three lists to keep the exclusion symmetric.
            .ExclusiveList = "/forest-/alldomains-"
            .IsRequired = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 5
        End With

        With aDNSCMDCreateBuiltInDirPartitions.Item(2)
            .Index = 2
            .DisplayName = "Forest"
            .Switch = "/forest"
            .InputControlType = InputControlTypeEnum.CheckBox
            .ExclusiveList = "/domain-/alldomains-"
            .IsRequired = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 6
        End With

        ' The third scope entry completes the triangle: its list names /domain and /forest, which
        ' name it in turn.
        With aDNSCMDCreateBuiltInDirPartitions.Item(3)
            .Index = 3
            .DisplayName = "All Domains"
            .Switch = "/alldomains"
            .InputControlType = InputControlTypeEnum.CheckBox
            .ExclusiveList = "/domain-/forest-"
            .IsRequired = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With


        ' Help is the last slot at position 8, right after the three scope checkboxes at 5, 6 and
        ' 7.
        With aDNSCMDCreateBuiltInDirPartitions.Item(4)
            .Index = 4
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 8
        End With

        Return aDNSCMDCreateBuiltInDirPartitions

    End Function


End Module

Module DNSCMDCreateDirectoryPartition

    Public Function InitializeDNSCMDCreateDirectoryPartitionData() As MyCommandItemCollection
        ' The same three-slot shape is used by the delete, enlist and create directory-partition
        ' modules; only ParentName differs between them.
        Dim aDNSCMD_Create_Directory_Partition As New MyCommandItemCollection

        aDNSCMD_Create_Directory_Partition.Count = 3
        ReDim aDNSCMD_Create_Directory_Partition.Item(2)
        aDNSCMD_Create_Directory_Partition.ExtractDataOfSelectedItemOnly = False
        aDNSCMD_Create_Directory_Partition.IsEndOfBranch = True
        aDNSCMD_Create_Directory_Partition.CurrentlySelectedItemIndex = -1
        aDNSCMD_Create_Directory_Partition.ParentName = "DNSCMD /CreateDirectoryPartition"

        ' The server entry comes first; the partition name follows at SyntaxPosition 4.
        aDNSCMD_Create_Directory_Partition.Item(0) = _DNSCMD_Server_shared_switch.InitializeDNSCMDServerSharedSwitchData


        ' The partition FQDN has no Switch, so the typed text itself is the argument. It is
        ' required and marked AutoQuote.
        With aDNSCMD_Create_Directory_Partition.Item(1)
            .Index = 1
            .DisplayName = "Partition FQDN"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 4
        End With


        ' Help takes position 5, one after the FQDN.
        With aDNSCMD_Create_Directory_Partition.Item(2)
            .Index = 2
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 5
        End With

        Return aDNSCMD_Create_Directory_Partition

    End Function

End Module

Module DNSCMDDeleteDirectoryPartition

    Public Function InitializeDNSCMDDeleteDirectoryPartitionData() As MyCommandItemCollection
        ' Identical in layout to the create directory-partition collection: server entry, required
        ' FQDN at position 4, help at 5.
        Dim aDNSCMD_Delete_Directory_Partition As New MyCommandItemCollection

        aDNSCMD_Delete_Directory_Partition.Count = 3
        ReDim aDNSCMD_Delete_Directory_Partition.Item(2)
        aDNSCMD_Delete_Directory_Partition.ExtractDataOfSelectedItemOnly = False
        aDNSCMD_Delete_Directory_Partition.IsEndOfBranch = True
        aDNSCMD_Delete_Directory_Partition.CurrentlySelectedItemIndex = -1
        aDNSCMD_Delete_Directory_Partition.ParentName = "DNSCMD /DeleteDirectoryPartition"

        aDNSCMD_Delete_Directory_Partition.Item(0) = _DNSCMD_Server_shared_switch.InitializeDNSCMDServerSharedSwitchData


        ' The FQDN settings are repeated here rather than shared, so a change to one partition
        ' module's FQDN entry does not carry over to the others.
        With aDNSCMD_Delete_Directory_Partition.Item(1)
            .Index = 1
            .DisplayName = "Partition FQDN"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 4
        End With


        With aDNSCMD_Delete_Directory_Partition.Item(2)
            .Index = 2
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 5
        End With

        Return aDNSCMD_Delete_Directory_Partition

    End Function

End Module

Module DNSCMDDirectoryPartitionInfo


    Public Function InitializeDNSCMDDirectoryPartitionInfoData() As MyCommandItemCollection
        ' Four slots: the shared server entry, the required FQDN, an optional /detail checkbox and
        ' help.
        Dim aDNSCMDDirPartitionInfo As New MyCommandItemCollection

        aDNSCMDDirPartitionInfo.Count = 4
        ReDim aDNSCMDDirPartitionInfo.Item(3)
        aDNSCMDDirPartitionInfo.ExtractDataOfSelectedItemOnly = False
        aDNSCMDDirPartitionInfo.IsEndOfBranch = True
        aDNSCMDDirPartitionInfo.CurrentlySelectedItemIndex = -1
        aDNSCMDDirPartitionInfo.ParentName = "DNSCMD /DirectoryPartitionInfo"

        aDNSCMDDirPartitionInfo.Item(0) = _DNSCMD_Server_shared_switch.InitializeDNSCMDServerSharedSwitchData


        ' Required free-text partition name with no switch, in the same form as the other
        ' partition modules.
        With aDNSCMDDirPartitionInfo.Item(1)
            .Index = 1
            .DisplayName = "Partition FQDN"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 4
        End With

        ' /detail is not marked IsRequired, so it is the only optional entry in this collection
        ' apart from help.
        With aDNSCMDDirPartitionInfo.Item(2)
            .Index = 2
            .DisplayName = "Detail"
            .Switch = "/detail"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 5
        End With

        ' Help moves to position 6 because /detail takes position 5.
        With aDNSCMDDirPartitionInfo.Item(3)
            .Index = 3
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 6
        End With

        Return aDNSCMDDirPartitionInfo

    End Function

End Module

Module DNSCMDEnlistDirectoryPartition

    Public Function InitializeDNSCMDEnlistDirectoryPartitionData() As MyCommandItemCollection
        ' Same three-slot layout as the create and delete partition modules, with its own
        ' ParentName.
        Dim aDNSCMD_Enlist_Directory_Partition As New MyCommandItemCollection

        aDNSCMD_Enlist_Directory_Partition.Count = 3
        ReDim aDNSCMD_Enlist_Directory_Partition.Item(2)
        aDNSCMD_Enlist_Directory_Partition.ExtractDataOfSelectedItemOnly = False
        aDNSCMD_Enlist_Directory_Partition.IsEndOfBranch = True
        aDNSCMD_Enlist_Directory_Partition.CurrentlySelectedItemIndex = -1
        aDNSCMD_Enlist_Directory_Partition.ParentName = "DNSCMD /EnlistDirectoryPartition"

        aDNSCMD_Enlist_Directory_Partition.Item(0) = _DNSCMD_Server_shared_switch.InitializeDNSCMDServerSharedSwitchData


        ' The required partition name again has no Switch and is marked AutoQuote.
        With aDNSCMD_Enlist_Directory_Partition.Item(1)
            .Index = 1
            .DisplayName = "Partition FQDN"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 4
        End With


        With aDNSCMD_Enlist_Directory_Partition.Item(2)
            .Index = 2
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 5
        End With

        Return aDNSCMD_Enlist_Directory_Partition

    End Function

End Module

Module DNSCMDEnumDirectoryPartitions


    Public Function InitializeDNSCMDEnumDirectoryPartitionsData() As MyCommandItemCollection
        ' Three slots: the server entry, an optional /custom checkbox and help.
        Dim aDNSCMDEnumDirectoryPartitions As New MyCommandItemCollection

        aDNSCMDEnumDirectoryPartitions.Count = 3
        ReDim aDNSCMDEnumDirectoryPartitions.Item(2)
        aDNSCMDEnumDirectoryPartitions.ExtractDataOfSelectedItemOnly = False
        aDNSCMDEnumDirectoryPartitions.IsEndOfBranch = True
        aDNSCMDEnumDirectoryPartitions.CurrentlySelectedItemIndex = -1
        aDNSCMDEnumDirectoryPartitions.ParentName = "DNSCMD /EnumDirectoryPartitions"

        aDNSCMDEnumDirectoryPartitions.Item(0) = _DNSCMD_Server_shared_switch.InitializeDNSCMDServerSharedSwitchData

        ' /custom takes SyntaxPosition 4, the position the FQDN holds in the other partition
        ' modules, because this command has no partition name.
        With aDNSCMDEnumDirectoryPartitions.Item(1)
            .Index = 1
            .DisplayName = "Custom"
            .Switch = "/custom"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 4
        End With

        With aDNSCMDEnumDirectoryPartitions.Item(2)
            .Index = 2
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 5
        End With

        Return aDNSCMDEnumDirectoryPartitions

    End Function


End Module

Module DNSCMDEnumRecords


    Public Function InitializeDNSCMDEnumRecordsData() As MyCommandItemCollection
        ' The largest leaf: thirteen slots, indices 0 through 12, for the server entry, two
        ' required names, a type filter, eight optional flags and help.
        Dim aDNSCMDEnumRecords As New MyCommandItemCollection

        aDNSCMDEnumRecords.Count = 13
        ReDim aDNSCMDEnumRecords.Item(12)
        aDNSCMDEnumRecords.ExtractDataOfSelectedItemOnly = False
        aDNSCMDEnumRecords.IsEndOfBranch = True
        aDNSCMDEnumRecords.CurrentlySelectedItemIndex = -1
        aDNSCMDEnumRecords.ParentName = "DNSCMD /EnumRecords"

        aDNSCMDEnumRecords.Item(0) = _DNSCMD_Server_shared_switch.InitializeDNSCMDServerSharedSwitchData


        ' The zone name sets no Switch on the entry itself; its combo offers "/roothints" and
        ' "/cache" as ready values. It is required and marked AutoQuote.
        With aDNSCMDEnumRecords.Item(1)
            .Index = 1
            .DisplayName = "Zone Name"
            .InputControlType = InputControlTypeEnum.ComboBox
            .ComboBoxItems.Count = 2
            ReDim .ComboBoxItems.Item(1)
            .ComboBoxItems.Item(0).DisplayName = "Root Hints enumeration."
            .ComboBoxItems.Item(0).Switch = "/roothints"
            .ComboBoxItems.Item(1).DisplayName = "Cache enumeration."
            .ComboBoxItems.Item(1).Switch = "/cache"
            .AutoQuote = True
            .IsRequired = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 5
        End With

        ' A single-entry combo whose value is "@", offered under the label Zone Root. With Count 1
        ' the matching ReDim is Item(0).
        With aDNSCMDEnumRecords.Item(2)
            .Index = 2
            .DisplayName = "Node Name"
            .InputControlType = InputControlTypeEnum.ComboBox
            .ComboBoxItems.Count = 1
            ReDim .ComboBoxItems.Item(0)
            .ComboBoxItems.Item(0).DisplayName = "Zone Root"
            .ComboBoxItems.Item(0).Switch = "@"
            .AutoQuote = True
            .IsRequired = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 6
        End With

        ' Unlike the two names above, the record type sets its own "/type" switch, and its combo
        ' supplies the type code, for example "MX" for Mail Exchange.
        With aDNSCMDEnumRecords.Item(3)
            .Index = 3
            .DisplayName = "Resource Record Type"
            .Switch = "/type"
            .InputControlType = InputControlTypeEnum.ComboBox
            .ComboBoxItems.Count = 5
            ReDim .ComboBoxItems.Item(4)
            .ComboBoxItems.Item(0).DisplayName = "Host (A)"
            .ComboBoxItems.Item(0).Switch = "A"
            .ComboBoxItems.Item(1).DisplayName = "Mail Exchange (MX)"
            .ComboBoxItems.Item(1).Switch = "MX"
            .ComboBoxItems.Item(2).DisplayName = "Name Server (NS)"
            .ComboBoxItems.Item(2).Switch = "NS"
            .ComboBoxItems.Item(3).DisplayName = "Alias (CNAME)"
            .ComboBoxItems.Item(3).Switch = "CNAME"
            .ComboBoxItems.Item(4).DisplayName = "Start of Authority (SOA)"
            .ComboBoxItems.Item(4).Switch = "SOA"

            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With

        ' Background colours split the optional flags into bands: slots 4 to 6 use group 2, slots
        ' 7 to 9 use group 3, and slots 10 and 11 return to group 1.
        With aDNSCMDEnumRecords.Item(4)
            .Index = 4
            .DisplayName = "Include Authoritative Data"
            .Switch = "/authority"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 8
        End With

        With aDNSCMDEnumRecords.Item(5)
            .Index = 5
            .DisplayName = "Include Glue Data"
            .Switch = "/glue"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 9
        End With

        With aDNSCMDEnumRecords.Item(6)
            .Index = 6
            .DisplayName = "Include All Additional Record Data"
            .Switch = "/additional"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 10
        End With

        With aDNSCMDEnumRecords.Item(7)
            .Index = 7
            .DisplayName = "List Only Specified Node Records"
            .Switch = "/node"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 11
        End With

        With aDNSCMDEnumRecords.Item(8)
            .Index = 8
            .DisplayName = "List Only Records Of Children Of Specified Node"
            .Switch = "/child"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 12
        End With

        ' The only free-text entry among the optional flags, so it takes a typed child name
        ' instead of a checkbox.
        With aDNSCMDEnumRecords.Item(9)
            .Index = 9
            .DisplayName = "Start Listing After Child"
            .Switch = "/startchild"
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = 13
        End With

        With aDNSCMDEnumRecords.Item(10)
            .Index = 10
            .DisplayName = "Continue Enumeration Until End Of Records"
            .Switch = "/continue"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 14
        End With

        With aDNSCMDEnumRecords.Item(11)
            .Index = 11
            .DisplayName = "Print Detailed Record Node Information"
            .Switch = "/detail"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 15
        End With

        ' Help is again last, at position 16; positions climb by one from 5 at slot 1, so any
        ' insertion shifts every later number.
        With aDNSCMDEnumRecords.Item(12)
            .Index = 12
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 16
        End With

        Return aDNSCMDEnumRecords

    End Function

End Module
