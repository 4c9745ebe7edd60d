' Fills slot 2 of the node at parentIndeX_ with seven dhcp-level entries: add, delete, server,
' show, trace, ? and list. Each has SyntaxPosition 3 and an Index equal to its slot. This function
' heads the chain in these files. After allocating its array, it calls DHCP_DHCP_Add_Declarations
' for slot 0 and DCHP_Server for slot 2, and those write one level deeper along the same path, so
' they depend on this allocation happening first. Trace receives a returned collection instead,
' and Help and List get none.
Option Explicit On
Option Strict On


Imports System.ComponentModel
Imports System.runtime.Serialization
Imports System.Security.Cryptography

Module DHCP_Declarations

    ''' <summary>
    ''' parentIndeX_ must address a tree node whose sub-command collection already has a slot 2.
    ''' This function allocates only the array inside that slot, not the slot itself.
    ''' </summary>
    Public Function InitializeNetshDHCPData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Upper bound 6 gives slots 0 to 6, the seven entries recorded in Count. A new entry needs
        ' both numbers raised, and calling this again discards the children built under the old
        ' array.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item = New MyCommandItem(6) {}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Count = 7
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True

        ' -1 lies outside 0 to 6, so no entry starts as the current one.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.CurrentlySelectedItemIndex = -1


        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).DisplayName = "Add"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).Switch = "add"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SyntaxPosition = 3
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).Index = 0
        ' Must follow the array allocation above, because the Add initializer writes into the
        ' SubCommandsCollection of Item(0) in this array. Its Server entry, for example, lands at
        ' node parentIndeX_, slot 2, slot 0, slot 0.
        DHCP_DHCP_Add_Declarations.InitializeNetshDHCPDHCPAddData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).DisplayName = "Delete"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).Switch = "delete"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SyntaxPosition = 3
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).Index = 1
        InitializeNetshDHCPDHCPDeleteData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).DisplayName = "Server"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).Switch = "server"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SyntaxPosition = 3
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).Index = 2
        ' The same ordering rule applies here: DCHP_Server allocates fifteen slots under Item(2)
        ' of this array and fills them. Moving this entry to another slot would also mean changing
        ' every path in that module.
        DCHP_Server.InitializeNetshDHCPServerData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).DisplayName = "Show"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).Switch = "show"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).SyntaxPosition = 3
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).Index = 3
        InitializeNetshDHCPDHCPShowData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).DisplayName = "Trace"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).Switch = "trace"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).SyntaxPosition = 3
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).Index = 4
        ' Trace is the only entry at this level whose children come from a returned collection
        ' rather than from an initializer that takes parentIndeX_.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).SubCommandsCollection = Netsh_DHCP_Trace.InitializeNetshDHCPTraceData()

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).DisplayName = "Help"
        ' Help's switch is "?" rather than a word. Help and List are both flagged
        ' ExecuteOnDBLClick and get no sub-command collection here.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).Switch = "?"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SyntaxPosition = 3
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).Index = 5

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).DisplayName = "List"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).Description = "List all available commands"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).Switch = "list"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SyntaxPosition = 3
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).Index = 6

    End Function

End Module
