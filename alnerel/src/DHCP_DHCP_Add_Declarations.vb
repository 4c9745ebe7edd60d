' Fills the two entries under slot 0 of slot 2 of the node at parentIndeX_, which is the Add entry
' set up by DHCP_Declarations. It adds a Server entry and a security-groups entry. The Server
' entry is completed by a call that takes parentIndeX_, while the security-groups entry is
' assigned a collection returned by another module.
Option Explicit On
Option Strict On


Imports System.ComponentModel
Imports System.runtime.Serialization
Imports System.Security.Cryptography

Module DHCP_DHCP_Add_Declarations

    Public Function InitializeNetshDHCPDHCPAddData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' MyCommandItem(1) gives slots 0 and 1, matching Count = 2. The parent array in
        ' DHCP_Declarations must already exist, or this path cannot resolve.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item = New MyCommandItem(1) {}
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Count = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.CurrentlySelectedItemIndex = -1

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).DisplayName = "Server"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).Switch = "Server"
        ' These entries use SyntaxPosition 5, like the server-level entries in DCHP_Server, one
        ' level below the dhcp-level entries that use 3.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SyntaxPosition = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).Index = 0
        ' Called with only parentIndeX_, so it runs after the array above is allocated and after
        ' the Server entry's own fields are set.
        DHCP_DHCP_Add_Server.InitializeNetshDHCPDHCPAddServerData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).DisplayName = "Security groups"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).Description = "Create and adds DHCP Users and DHCP Administrators security groups on the server."
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).Switch = "securitygroups"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SyntaxPosition = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).Index = 1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection = DHCP_DHCP_Add_SecurityGroups.InitializeNetshDHCPDHCPAddSecurityGroupsData()

    End Function




End Module
