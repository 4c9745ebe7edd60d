' Builds the fifteen entries under slot 2 of slot 2 of the node at parentIndeX_ in the global
' NetCommandsVirtualListviewTrEE_ tree, writing each entry's display text, switch, syntax position
' and index in place. Entries 0 to 9 each then call an initializer that receives only
' parentIndeX_. Entries 10 to 13 are instead assigned a collection returned by another module's
' initializer, and entry 14 gets none here. The slot array must be allocated first, because every
' later write and every child call targets one of its elements. DHCP_Declarations calls this only
' after it has allocated the array that holds slot 2.
Option Explicit On
Option Strict On


Imports System.ComponentModel
Imports System.runtime.Serialization
Imports System.Security.Cryptography

Module DCHP_Server


    ''' <summary>
    ''' Every line spells out the whole path from the tree root. So parentIndeX_ must address an
    ''' existing node whose sub-command collection already has a slot 2, and that slot's collection
    ''' must also have a slot 2; otherwise the first line cannot resolve its target.
    ''' </summary>
    Public Function InitializeNetshDHCPServerData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' VB array bounds are upper bounds, so MyCommandItem(14) gives slots 0 through 14, which
        ' is the 15 stored in Count on the next line. Adding an entry means raising both numbers
        ' together. Replacing the array also drops any entries and children set by an earlier
        ' call.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item = New MyCommandItem(14) {}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Count = 15
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        ' -1 lies outside 0 to 14, so the collection starts with no slot marked as current.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).DisplayName = "Add"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).Switch = "add"
        ' Every entry at this level uses SyntaxPosition 5, as the entries under Add in
        ' DHCP_DHCP_Add_Declarations do, while their parents one level up in DHCP_Declarations use
        ' 3.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SyntaxPosition = 5
        ' Each entry's Index repeats its own slot number (Add is 0, list is 14), so moving an
        ' entry to another slot means changing its Index with it.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).Index = 0
        ' This initializer receives only parentIndeX_, not this entry, and runs after the entry's
        ' own fields are set. It therefore has to stay below the array allocation at the top so
        ' that the slots exist when it runs.
        InitializeNetshDHCPServerServerAddData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).DisplayName = "Delete"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).Switch = "delete"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SyntaxPosition = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).Index = 1
        InitializeNetshDHCPServerServerDeleteData(parentIndeX_)


        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).DisplayName = "Dump"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).Switch = "dump"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SyntaxPosition = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).Index = 2
        ' Dump is one of only two entries here flagged ExecuteOnDBLClick, the other being list at
        ' slot 14; unlike list, it still calls a child initializer.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).ExecuteOnDBLClick = True
        InitializeNetshDHCPServerServerDumpData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).DisplayName = "Export"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).Switch = "export"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).SyntaxPosition = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).Index = 3
        InitializeNetshDHCPServerServerExportData(parentIndeX_)


        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).DisplayName = "Import"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).Switch = "import"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).SyntaxPosition = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).Index = 4
        InitializeNetshDHCPServerServerImportData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).DisplayName = "Initiate"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).Switch = "initiate"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SyntaxPosition = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).Index = 5
        InitializeNetshDHCPServerServerInitiateData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).DisplayName = "Multicast scope"
        ' Multicast scope is the only entry in this collection that sets FullName apart from
        ' DisplayName, and its Switch "mscope" differs from both texts.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).FullName = "Multicast Scope"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).Switch = "mscope"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SyntaxPosition = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).Index = 6
        ' Unqualified calls such as this one resolve to module-level functions, since VB makes a
        ' module's public members visible without the module name.
        InitializeNetshDHCPServerMScopeData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).DisplayName = "Scope"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).Switch = "scope"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SyntaxPosition = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).Index = 7
        InitializeNetshDHCPDHCPServerScopeData(parentIndeX_)


        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).DisplayName = "Set"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).Switch = "set"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SyntaxPosition = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).Index = 8
        InitializeNetshDHCPServerServerSetData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).DisplayName = "Show"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).Switch = "show"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).SyntaxPosition = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9).Index = 9
        InitializeNetshDHCPServerServershowData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(10).DisplayName = "Backup"
        ' Backup and Restore are the only entries in this collection given a Description.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(10).Description = "Backup server configuration"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(10).Switch = "backup"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(10).SyntaxPosition = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(10).Index = 10
        ' From this slot on, the entry's SubCommandsCollection is replaced outright by the
        ' collection another module returns, instead of being filled through the tree by an
        ' initializer that takes parentIndeX_.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(10).SubCommandsCollection = DHCP_Server_Backup.InitializeNetshDHCPServerBackupData()

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(11).DisplayName = "Restore"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(11).Description = "Restore server configuration"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(11).Switch = "restore"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(11).SyntaxPosition = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(11).Index = 11
        ' Restore takes its sub-commands from the same DHCP_Server_Backup initializer as Backup,
        ' so any change to that function alters the sub-commands listed under both entries.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(11).SubCommandsCollection = DHCP_Server_Backup.InitializeNetshDHCPServerBackupData()

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(12).DisplayName = "V4"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(12).Switch = "v4"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(12).SyntaxPosition = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(12).Index = 12
        ' The collection returned here ends up at tree node parentIndeX_, then slot 2, slot 2,
        ' slot 12; that is the path other code would follow to reach the V4 children.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(12).SubCommandsCollection = Netsh_DHCP_V4.InitializeNetshDHCPV4Data()

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(13).DisplayName = "V6"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(13).Switch = "v6"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(13).SyntaxPosition = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(13).Index = 13
        ' V6 gets its list from DHCP_Server_V6, a different module from the Netsh_DHCP_V4 used for
        ' V4, so the two branches are built and edited separately.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(13).SubCommandsCollection = DHCP_Server_V6.InitializeNetshDHCPServerV6Data()

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(14).DisplayName = "list"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(14).Switch = "list"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(14).SyntaxPosition = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(14).Index = 14
        ' list fills the last slot, 14, and has no sub-command collection assigned here; any entry
        ' added after it needs the array bound and Count above raised first.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(14).ExecuteOnDBLClick = True

    End Function

End Module
