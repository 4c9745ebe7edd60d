' Builds the Select submenu of the operation-target menu. It has four entries, for domain, naming
' context, server and site. Each entry has a full Select command as its Switch and a one-field
' form as its child collection.
Option Strict On
Option Explicit On 
Imports Microsoft.Win32 '.Registry, RegistryKey
Imports System.Security.Permissions
Module NTDSUtility_DomainMgmt_SelOpTarget_Select
Friend Function InitializeNTDSUtilityDomainMgmtSelOpTargetSelectData() As alnerel.MyCommandItemCollection

    Dim Item As alnerel.MyCommandItemCollection

    With Item

        ' Four slots, indices 0 to 3, matching Count = 4.
        ReDim .Item(3)
        .Count = 4
        .ExtractDataOfSelectedItemOnly = True
        .CurrentlySelectedItemIndex = -1

        .Item(0).DisplayName = "Domain"
        .Item(0).Switch = "Select domain"
        .Item(0).SyntaxPosition = 1
        .Item(0).Index = 0
        ' None of these entries is marked IsLeaf or ExecuteOnDBLClick; each one carries a child
        ' form that asks for a Name/Index value.
        .Item(0).SubCommandsCollection = InitializeNTDSUtilityDomainMgmtSelOpTargetSelectDomainData()

        .Item(1).DisplayName = "Naming context"
        .Item(1).Switch = "Select naming context"
        .Item(1).SyntaxPosition = 1
        .Item(1).Index = 1
        .Item(1).SubCommandsCollection = InitializeNTDSUtilityDomainMgmtSelOpTargetSelectNamingContextData()

        .Item(2).DisplayName = "Server"
        .Item(2).Switch = "Select server"
        .Item(2).SyntaxPosition = 1
        .Item(2).Index = 2
        .Item(2).SubCommandsCollection = InitializeNTDSUtilityDomainMgmtSelOpTargetSelectServerData()

        .Item(3).DisplayName = "Site"
        .Item(3).Switch = "Select site"
        .Item(3).SyntaxPosition = 1
        .Item(3).Index = 3
        .Item(3).SubCommandsCollection = InitializeNTDSUtilityDomainMgmtSelOpTargetSelectSiteData()


    End With

    InitializeNTDSUtilityDomainMgmtSelOpTargetSelectData = Item

End Function
End Module
