''' <summary>
''' Builds the "set" level of the DHCP server part of the netsh command tree. It works on the node
''' reached from tree entry parentIndeX_ through child slots 2, 2 and 8. It gives that node an
''' 18-slot child array and fills each slot with a label, a lowercase switch, syntax position 6 and
''' an Index equal to its slot. The enums record these fixed slot numbers so the path and some
''' leaves can be named instead of numbered. The array is resized before any slot is touched. Each
''' slot's deeper children are then attached in one of two ways: a returned collection is stored
''' into slots 0, 15, 16 and 17, while slots 1 to 14 call a builder that takes parentIndeX_.
''' </summary>
Module DHCP_Server_Server_Set

    ''' <summary>
    ''' Slot numbers of the nodes on the path to the "set" entries (netsh, dhcp, server, set), as
    ''' this module and DHCP_Declarations fill them.
    ''' </summary>
    Public Enum EnumNetsh
        ''' <summary>
        ''' Slot of the DHCP branch under the top tree entry. The function below hard-codes the same
        ''' 2 as the first SubCommandsCollection index on every line, so changing one without the
        ''' other points the code at a different node.
        ''' </summary>
        DHCP = 2
    End Enum

    ''' <summary>
    ''' Slot numbers inside the DHCP branch's own child collection.
    ''' </summary>
    Public Enum EnumNetshDHCP
        ''' <summary>
        ''' Equals the second .Item(2) in every path written by the function below.
        ''' </summary>
        Server = 2
    End Enum

    ''' <summary>
    ''' Slot numbers inside the DHCP Server branch's child collection.
    ''' </summary>
    Public Enum EnumNetshDHCPServer
        ''' <summary>
        ''' Bracketed because Set is a reserved word in Visual Basic. Its value 8 is the .Item(8)
        ''' that every path below goes through before reaching the set entries.
        ''' </summary>
        [Set] = 8
    End Enum

    ''' <summary>
    ''' Names for some of the leaf slots filled below. Only slots 5 to 10 have members, so the other
    ''' twelve entries of this level are reachable only by their raw numbers.
    ''' </summary>
    Public Enum EnumNetshDHCPServerSet
        ''' <summary>
        ''' Each value equals the Index the function gives that entry. For example, DatabaseName = 5
        ''' matches the entry whose Switch is databasename.
        ''' </summary>
        DatabaseName = 5
        DatabasePath = 6
        DatabaseRestoreFlag = 7
        ''' <summary>
        ''' This 8 indexes a child of the set node and is unrelated to EnumNetshDHCPServer.Set = 8,
        ''' which is one level higher. The two only happen to share a number.
        ''' </summary>
        DetectConflictRetry = 8
        DNSConfig = 9
        ''' <summary>
        ''' Last named slot. OptionValue at 11 and the later entries have no member, so any new
        ''' member here must copy the slot number the function assigns.
        ''' </summary>
        DNSCredentials = 10
    End Enum

    ''' <summary>
    ''' parentIndeX_ selects the top-level tree entry whose subtree is being filled. The DHCP,
    ''' Server and Set nodes at slots 2, 2 and 8 beneath it must already be in place, because every
    ''' line dereferences them before writing. The work is done by writing into the shared
    ''' NetCommandsVirtualListviewTrEE_, and that tree is where the built level ends up.
    ''' </summary>
    Public Function InitializeNetshDHCPServerServerSetData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        'DHCP -> Server ( SERVER_NAME | IP_Address ) Set AuditLog [{ Enable | Disable | Path}]
        'DHCP -> Server ( SERVER_NAME | IP_Address ) Set DatabaseBackupInterval [{ DATABASE_INTERVAL | None}]
        'DHCP -> Server ( SERVER_NAME | IP_Address ) Set DatabaseBackupPath [{ PATH_NAME | None}]
        'DHCP -> Server ( SERVER_NAME | IP_Address ) Set DatabaseCleanupInterval [{ DATABASE_INTERVAL}]
        'DHCP -> Server ( SERVER_NAME | IP_Address ) Set DatabaseLoggingFlag [ { Enable | Disable } ]
        'DHCP -> Server ( SERVER_NAME | IP_Address ) Set DatabaseName [{ FILE_NAME | Default}]
        'DHCP -> Server ( SERVER_NAME | IP_Address ) Set DatabasePath [{ PATH_NAME | Default}]
        'DHCP -> Server ( SERVER_NAME | IP_Address ) Set DatabaseRestoreFlag [ { Enable | Disable } ]
        'DHCP -> Server ( SERVER_NAME | IP_Address ) Set DetectConflictRetry [{ NumRetries | Default}]
        'DHCP -> Server ( SERVER_NAME | IP_Address ) Set DNSconfig [{ FQDN | Distinguished_Name | [ IP_Address ][ IP_Address ]…}]
        'DHCP -> Server ( SERVER_NAME | IP_Address ) Set DNSCredentials Username [ Domain_Name | * ] Password
        'DHCP -> Server ( SERVER_NAME | IP_Address ) Set OptionValue OptionID [ AdmAdmOptionID… ] [ Vendor= VENDOR_CLASS_NAME ] [ UserUser ClassName┐ ] RawRawData BinaryByteByteOrdering DWORDDWORD Byte IP AddressAddress String
        'DHCP -> Server ( SERVER_NAME | IP_Address ) Set Server OldIPAddressName OldIPAddress NewIPAddressName NewIPAddress
        'DHCP -> Server ( SERVER_NAME | IP_Address ) Set UserClass OldClassName NewClassName NewClassDescription
        'DHCP -> Server ( SERVER_NAME | IP_Address ) Set VendorClass OldClassName NewClassName NewClassDescription



        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(17)
        ' The ReDim just above, without Preserve, creates a fresh array with upper bound 17, which
        ' gives 18 slots numbered 0 to 17. Any entries and grandchildren from an earlier call are
        ' dropped. Count is kept separately and set to 18 to match. When an entry is added or
        ' removed, the ReDim bound and Count must change together.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Count = 18
        ' Level-wide setting stored on the collection itself, next to Count and the selection
        ' index, rather than on any of the 18 entries.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        ' -1 lies outside the slot range 0 to 17, so the level starts with no entry chosen.
        ' Anything that indexes Item with this value must first check for a negative number.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ' Label for the level as a whole; its words follow the path netsh, DHCP, Server, Set that
        ' slots 2, 2 and 8 lead through.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.ParentName = "Netsh DHCP Server Set"



        ' Slot 0 gets a DisplayName but no FullName, unlike slots 1 to 9.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0).DisplayName = "Audit Log"
        ' Switch is the lowercase form of the keyword in the syntax comment above, so AuditLog
        ' becomes auditlog. The same holds for most of the entries below.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0).Switch = "auditlog"
        ' Every one of the 18 entries gets SyntaxPosition 6, so all of them sit as siblings at the
        ' same position. A new entry added here should use the same value.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0).SyntaxPosition = 6
        ' Index repeats the slot number, from 0 here up to 17 for the last entry. Keep the two in
        ' step if entries are reordered, because EnumNetshDHCPServerSet relies on this numbering.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0).Index = 0
        ' Children come from a parameterless builder, and the collection it returns is assigned
        ' straight into the slot. This replaces the default the fresh array left there. Slots 15,
        ' 16 and 17 use the same pattern.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0).SubCommandsCollection = DHCP_Server_Server_Set_Auditlog.InitializeNetshDHCPServerServerSetAuditLogData()


        ' From slot 1 on, DisplayName holds a shortened label (DB bkup interval) and FullName
        ' holds the spelled-out one. Only slots 1 to 9 get both.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).DisplayName = "DB bkup interval"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).FullName = "Database Backup Interval"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).Switch = "databasebackupinterval"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(1).Index = 1
        ' Unlike slot 0, this builder receives parentIndeX_ and nothing is assigned from its
        ' result. Any children it supplies therefore reach slot 1 through the shared tree. It must
        ' stay after the ReDim, because a resize done later would discard whatever it placed under
        ' this level.
        DHCP_Server_Server_Set_DatabaseBackupInterval.InitializeNetshDHCPServerServerSetDBBackupIntervalData(parentIndeX_)

        'DHCP -> Server ( SERVER_NAME | IP_Address ) Set DatabaseBackupPath [{ PATH_NAME | None}]
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(2).DisplayName = "DB bkup path"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(2).FullName = "Database Backup Path"
        ' Switch is the full keyword databasebackuppath, matching the syntax line above, with no
        ' abbreviation.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(2).Switch = "databasebackuppath"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(2).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(2).Index = 2
        ' Same parentIndeX_-based call as slot 1. These calls run in slot order from 1 to 14, each
        ' right after its own slot's fields are set.
        DHCP_Server_Server_Set_DatabaseBackupPath.InitializeNetshDHCPServerServerSetDBBackupPathData(parentIndeX_)

        'DHCP -> Server ( SERVER_NAME | IP_Address ) Set DatabaseCleanupInterval [{ DATABASE_INTERVAL}]
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(3).DisplayName = "DB cleanup intv"
        ' FullName and Switch both follow the syntax line above. DatabaseCleanupInterval gives
        ' "Database Cleanup Interval" and "databasecleanupinterval".
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(3).FullName = "Database Cleanup Interval"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(3).Switch = "databasecleanupinterval"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(3).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(3).Index = 3
        DHCP_Server_Server_Set_DatabaseCleanupInterval.InitializeNetshDHCPServerServerSetDBCleanupIntervalData(parentIndeX_)


        'DHCP -> Server ( SERVER_NAME | IP_Address ) Set DatabaseLoggingFlag [ { Enable | Disable } ]
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).DisplayName = "DB logging flag"
        ' Slot 4 has no EnumNetshDHCPServerSet member, so in this module it is named only by the
        ' literal 4.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).FullName = "Database Logging Flag"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).Switch = "databaseloggingflag"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(4).Index = 4
        DHCP_Server_Server_Set_DatabaseLoggingFlag.InitializeNetshDHCPServerServerSetDBLoggingFlagData(parentIndeX_)

        'DHCP -> Server ( SERVER_NAME | IP_Address ) Set DatabaseName [{ FILE_NAME | Default}]
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).DisplayName = "DB name"
        ' First slot with an enum name: EnumNetshDHCPServerSet.DatabaseName equals this Index, 5.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).FullName = "Database Name"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).Switch = "databasename"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(5).Index = 5
        DHCP_Server_Server_Set_DatabaseName.InitializeNetshDHCPServerServerSetDBNameData(parentIndeX_)

        'DHCP -> Server ( SERVER_NAME | IP_Address ) Set DatabasePath [{ PATH_NAME | Default}]
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).DisplayName = "DB path"
        ' Pairs with EnumNetshDHCPServerSet.DatabasePath = 6. Moving this block to another slot
        ' would break that pairing.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).FullName = "Database Path"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).Switch = "databasepath"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).Index = 6
        DHCP_Server_Server_Set_DatabasePath.InitializeNetshDHCPServerServerSetDatabasePathData(parentIndeX_)


        'DHCP -> Server ( SERVER_NAME | IP_Address ) Set DatabaseRestoreFlag [ { Enable | Disable } ]
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(7).DisplayName = "DB restore flag"
        ' Pairs with EnumNetshDHCPServerSet.DatabaseRestoreFlag = 7.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(7).FullName = "Database Restore Flag"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(7).Switch = "databaserestoreflag"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(7).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(7).Index = 7
        DHCP_Server_Server_Set_DatabaseRestoreFlag.InitializeNetshDHCPServerServerSetDatabaseRestoreFlagData(parentIndeX_)


        'DHCP -> Server ( SERVER_NAME | IP_Address ) Set DetectConflictRetry [{ NumRetries | Default}]
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).DisplayName = "Detect confl retr"

        ' This FullName reorders the words ("Conflict Detection Retries") instead of spelling out
        ' the switch detectconflictretry. FullName therefore cannot be derived mechanically from
        ' Switch.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).FullName = "Conflict Detection Retries"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).Switch = "detectconflictretry"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).Index = 8
        DHCP_Server_Server_Set_DetectConflictRetry.InitializeNetshDHCPServerServerSetDetectConflictRetryData(parentIndeX_)


        'DHCP -> Server ( SERVER_NAME | IP_Address ) Set DNSconfig [{ FQDN | Distinguished_Name | [ IP_Address ][ IP_Address ]…}]
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(9).DisplayName = "DNS config"

        ' Slot 9 is the last entry that gets a FullName, and it pairs with
        ' EnumNetshDHCPServerSet.DNSConfig = 9.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(9).FullName = "DNS Configuration"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(9).Switch = "dnsconfig"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(9).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(9).Index = 9
        DHCP_Server_Server_Set_DNSConfig.InitializeNetshDHCPServerServerSetDNSConfigData(parentIndeX_)

        'DHCP -> Server ( SERVER_NAME | IP_Address ) Set DNSCredentials Username [ Domain_Name | * ] Password
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(10).DisplayName = "DNS credentials"
        ' No FullName is set from slot 10 on, so these entries keep whatever default value the
        ' fresh array gave that field.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(10).Switch = "dnscredentials"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(10).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(10).Index = 10
        ' Builder for the last slot named in EnumNetshDHCPServerSet (DNSCredentials = 10).
        DHCP_Server_Server_Set_DNSCredentials.InitializeNetshDHCPServerServerSetDNSCredentialsData(parentIndeX_)


        'DHCP -> Server ( SERVER_NAME | IP_Address ) Set OptionValue OptionID [ AdmAdmOptionID… ] [ Vendor= VENDOR_CLASS_NAME ] [ UserUser ClassName┐ ] RawRawData BinaryByteByteOrdering DWORDDWORD Byte IP AddressAddress String
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(11).DisplayName = "Option value"

        ' Option value has the longest argument list in the syntax comment, but all of it is left
        ' to the builder called below. Here the entry gets only its label, switch, position and
        ' Index.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(11).Switch = "optionvalue"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(11).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(11).Index = 11
        DHCP_Server_Server_Set_OptionValue.InitializeNetshDHCPServerServerSetOptionValueData(parentIndeX_)


        'DHCP -> Server ( SERVER_NAME | IP_Address ) Set Server OldIPAddressName OldIPAddress NewIPAddressName NewIPAddress
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(12).DisplayName = "Server"
        ' The switch word server also names the node at EnumNetshDHCP.Server two levels up. The
        ' two differ only by their depth in the tree.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(12).Switch = "server"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(12).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(12).Index = 12
        DHCP_Server_Server_Set_Server.InitializeNetshDHCPServerServerSetServerData(parentIndeX_)

        'DHCP -> Server ( SERVER_NAME | IP_Address ) Set UserClass OldClassName NewClassName NewClassDescription

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(13).DisplayName = "User class"

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(13).Switch = "userclass"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(13).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(13).Index = 13
        ' First entry with ExecuteOnDBLClick set. Only slots 13, 14 and 15 get True; the other
        ' fifteen keep the array default.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(13).ExecuteOnDBLClick = True
        DHCP_Server_Server_Set_UserClass.InitializeNetshDHCPServerServerSetUserClassData(parentIndeX_)
        'DHCP -> Server ( SERVER_NAME | IP_Address ) Set VendorClass OldClassName NewClassName NewClassDescription


        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(14).DisplayName = "Vendor class"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(14).Switch = "vendorclass"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(14).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(14).Index = 14
        ' Same double-click setting as slot 13.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(14).ExecuteOnDBLClick = True

        ' Last of the parentIndeX_-based builders. The remaining three slots take their children
        ' from parameterless calls whose results are stored directly.
        DHCP_Server_Server_Set_VendorClass.InitializeNetshDHCPServerServerSetVendorClassData(parentIndeX_)


        'Bindings
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(15).DisplayName = "Bindings"
        ' Slot 15 has no syntax line in the block above. It is the only entry that both sets
        ' ExecuteOnDBLClick and stores a returned child collection.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(15).Switch = "bindings"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(15).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(15).Index = 15
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(15).ExecuteOnDBLClick = True
        ' The assignment replaces the slot's whole SubCommandsCollection with the returned one.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(15).SubCommandsCollection = DHCP_Server_Server_Set_Bindings.InitializeNetshDHCPServerServerSetBindingsData()


        ' Slots 16 and 17 have no syntax line and no FullName. Like slot 0, they get their
        ' children as a returned collection.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(16).DisplayName = "NAP state"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(16).Switch = "napstate"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(16).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(16).Index = 16
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(16).SubCommandsCollection = DHCP_Server_Server_Set_NAPState.InitializeNetshDHCPServerServerSetNAPStateData()

        ' Slot 17 is the highest index the ReDim allows. Another entry would first need a larger
        ' ReDim bound and a matching Count; otherwise writing Item(18) raises an
        ' index-out-of-range error.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(17).DisplayName = "NAP def failure"
        ' The switch napdeffail is shortened from the label's words, unlike slots 1 to 9, whose
        ' switches are the full keywords.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(17).Switch = "napdeffail"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(17).SyntaxPosition = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(17).Index = 17
        ' Last assignment of the level. After it, all 18 slots have DisplayName, Switch,
        ' SyntaxPosition and Index set, and the four slots with parameterless builders have their
        ' child collections.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(17).SubCommandsCollection = DHCP_Server_Server_Set_NAPDefFail.InitializeNetshDHCPServerServerSetNAPDefFailData()


    End Function

End Module
