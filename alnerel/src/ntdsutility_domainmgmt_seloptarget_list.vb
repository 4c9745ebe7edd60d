' Builds the List submenu of the operation-target menu: eight list commands, each a leaf that runs
' on double-click and takes no arguments. Every Switch holds the full command text starting with
' "List", while the parent List entry carries no Switch of its own. Index matches the array slot
' throughout, and this collection has neither a Launch nor a Quit entry.
Option Strict On
Option Explicit On 
Imports System.Runtime.InteropServices
Imports Microsoft.Win32 '.Registry, RegistryKey
Imports System.Security.Permissions
Module NTDSUtility_DomainMgmt_SelOpTarget_List
Friend Function InitializeNTDSUtilityDomainMgmtSelOpTargetListData() As alnerel.MyCommandItemCollection

    Dim Item As alnerel.MyCommandItemCollection

    With Item

        ' ReDim .Item(7) holds eight entries, indices 0 to 7, so Count is 8.
        ReDim .Item(7)
        .Count = 8
        .ExtractDataOfSelectedItemOnly = True
        ' Starts with no entry selected, because -1 is below the first valid index 0.
        .CurrentlySelectedItemIndex = -1

        .Item(0).DisplayName = "Current selection"
        ' FullName is set on only two entries, this one and index 5.
        .Item(0).FullName = "List current selections"
        .Item(0).Description = "List the current site, domain, server, and Naming Context"
        .Item(0).Switch = "List current selections"
        .Item(0).SyntaxPosition = 1
        .Item(0).Index = 0
        .Item(0).IsLeaf = True
        .Item(0).ExecuteOnDBLClick = True

        .Item(1).DisplayName = "Domains"
        .Item(1).Description = "List all domains which have Cross-Refs"
        .Item(1).Switch = "List domains"
        .Item(1).SyntaxPosition = 1
        .Item(1).Index = 1
        .Item(1).ExecuteOnDBLClick = True
        .Item(1).IsLeaf = True

        .Item(2).DisplayName = "Domains in site"
        .Item(2).Description = "List domains in the selected site"
        .Item(2).Switch = "List domains in site"
        .Item(2).SyntaxPosition = 1
        .Item(2).Index = 2
        .Item(2).IsLeaf = True
        .Item(2).ExecuteOnDBLClick = True

        .Item(3).DisplayName = "Naming contexts"
        .Item(3).Description = "List known Naming Contexts"
        .Item(3).Switch = "List naming contexts"
        .Item(3).SyntaxPosition = 1
        .Item(3).Index = 3
        .Item(3).ExecuteOnDBLClick = True
        .Item(3).IsLeaf = True

        .Item(4).DisplayName = "Roles for server"
        .Item(4).Description = "List roles that the connected server knows about"
        ' The Switch names the connected server even though the DisplayName says only "server".
        .Item(4).Switch = "List roles for connected server"
        .Item(4).SyntaxPosition = 1
        .Item(4).Index = 4
        .Item(4).IsLeaf = True
        .Item(4).ExecuteOnDBLClick = True

        .Item(5).DisplayName = "Srv fr dom in site"
        ' FullName spells out the shortened DisplayName "Srv fr dom in site". The Switch uses its
        ' own wording, "List servers for domain in site".
        .Item(5).FullName = "servers for selected domain in site"
        .Item(5).Description = "List servers for selected domain and site"
        .Item(5).Switch = "List servers for domain in site"
        .Item(5).SyntaxPosition = 1
        .Item(5).Index = 5
        .Item(5).ExecuteOnDBLClick = True
        .Item(5).IsLeaf = True

        .Item(6).DisplayName = "Servers in site"
        .Item(6).Description = "List servers in selected site"
        .Item(6).Switch = "List servers in site"
        .Item(6).SyntaxPosition = 1
        .Item(6).Index = 6
        .Item(6).ExecuteOnDBLClick = True
        .Item(6).IsLeaf = True

        .Item(7).DisplayName = "Sites"
        .Item(7).Description = "List sites in the enterprise"
        .Item(7).Switch = "List sites"
        .Item(7).SyntaxPosition = 1
        .Item(7).Index = 7
        .Item(7).ExecuteOnDBLClick = True
        ' Sites is the last entry at index 7, the upper bound given to ReDim; no Quit follows it.
        .Item(7).IsLeaf = True

    End With

    InitializeNTDSUtilityDomainMgmtSelOpTargetListData = Item

End Function
End Module
