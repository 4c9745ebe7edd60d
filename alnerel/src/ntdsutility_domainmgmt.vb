' Builds the domain-management menu as a flat array of fifteen entries, from a Launch entry at
' index 0 to Quit at index 14. Launch, Help and List are IsLeaf with ExecuteOnDBLClick. Quit has
' ExecuteOnDBLClick only. Every other entry hangs a child collection off SubCommandsCollection,
' and that collection comes from calling the child's builder right here, so one call builds the
' whole subtree at once. Each entry's Index equals its array slot and its SyntaxPosition is 1. The
' entries between Launch and Quit run in alphabetical order of DisplayName.
Option Strict On
Option Explicit On 
Imports System.Runtime.InteropServices
Imports Microsoft.Win32 '.Registry, RegistryKey
Imports System.Security.Permissions
Module NTDSUtility_DomainMgmt
Friend Function InitializeNTDSUtilityDomainMgmtData() As alnerel.MyCommandItemCollection

    Dim Item As alnerel.MyCommandItemCollection

    With Item

        ' ReDim .Item(14) creates indices 0 to 14, which is fifteen slots, so Count is 15; adding
        ' an entry means raising both numbers together.
        ReDim .Item(14)
        .Count = 15
        ' Menu collections set this to True; the argument forms in the document set it to False.
        .ExtractDataOfSelectedItemOnly = True
        ' -1 means no entry is selected yet, because 0 is a real entry.
        .CurrentlySelectedItemIndex = -1

        .Item(0).DisplayName = ">Launch->"
        ' The Launch entry carries the menu's own command text as its Switch and, like Help and
        ' List, takes no child collection.
        .Item(0).Switch = "Domain management"
        .Item(0).SyntaxPosition = 1
        .Item(0).Index = 0
        .Item(0).IsLeaf = True
        .Item(0).ExecuteOnDBLClick = True

        .Item(1).DisplayName = "Add NC replica"
        .Item(1).Description = "Add a Domain Controller (DC) to the replica set for an application directory partition"
        .Item(1).Switch = "Add nc replica"
        .Item(1).SyntaxPosition = 1
        .Item(1).Index = 1
        ' Each SubCommandsCollection is filled by calling its builder now, so every child
        ' collection already exists when this function returns.
        .Item(1).SubCommandsCollection = InitializeNTDSUtilityDomainMgmtAddNCReplicaData()

        .Item(2).DisplayName = "Connections"
        .Item(2).Description = "Connect to a specific domain controller"
        ' Connections has no Switch. It takes its collection from
        ' InitializeNTDSUtilityConfigSettingsConnectionsData, the same builder the Select
        ' operation target submenu calls for its Connections entry.
        .Item(2).SyntaxPosition = 1
        .Item(2).Index = 2
        .Item(2).SubCommandsCollection = InitializeNTDSUtilityConfigSettingsConnectionsData()

        .Item(3).DisplayName = "Create NC"
        .Item(3).Description = "Create an application directory partition"
        .Item(3).Switch = "Create nc"
        .Item(3).SyntaxPosition = 1
        .Item(3).Index = 3
        ' VB accepts a call to a parameterless function without parentheses, so this behaves the
        ' same as the calls written with ().
        .Item(3).SubCommandsCollection = InitializeNTDSUtilityDomainMgmtCreateNCData

        .Item(4).DisplayName = "Delete NC"
        .Item(4).Description = " Completely remove an application directory partition"
        .Item(4).Switch = "Delete nc"
        .Item(4).SyntaxPosition = 1
        .Item(4).Index = 4
        .Item(4).SubCommandsCollection = InitializeNTDSUtilityDomainMgmtDeleteNCData()

        .Item(5).DisplayName = "Help"
        .Item(5).Switch = "Help"
        .Item(5).SyntaxPosition = 1
        .Item(5).Index = 5
        .Item(5).ExecuteOnDBLClick = True
        .Item(5).IsLeaf = True

        .Item(6).DisplayName = "List"
        .Item(6).Description = "List known naming contexts"
        .Item(6).Switch = "List"
        .Item(6).SyntaxPosition = 1
        .Item(6).Index = 6
        .Item(6).ExecuteOnDBLClick = True
        .Item(6).IsLeaf = True

        .Item(7).DisplayName = "List NC info"
        .Item(7).Description = "Show the reference domain, and replication delays for an application directory partition"
        .Item(7).Switch = "List nc information"
        .Item(7).SyntaxPosition = 1
        .Item(7).Index = 7
        .Item(7).SubCommandsCollection = InitializeNTDSUtilityDomainMgmtListNCInfoData()

        .Item(8).DisplayName = "List NC replicas"
        .Item(8).Description = "Show the list of Domain Controllers (DC) in the replica set for an application directory partition"
        .Item(8).Switch = "List nc replicas"
        .Item(8).SyntaxPosition = 1
        .Item(8).Index = 8
        .Item(8).SubCommandsCollection = InitializeNTDSUtilityDomainMgmtListNCReplicasData()

        .Item(9).DisplayName = "Precreate"
        .Item(9).Description = "Precreate cross reference object for domain or application directory partition"
        .Item(9).Switch = "Precreate"
        .Item(9).SyntaxPosition = 1
        .Item(9).Index = 9
        .Item(9).SubCommandsCollection = InitializeNTDSUtilityDomainMgmtPrecreateData()

        .Item(10).DisplayName = "Rem NC replica"
        ' FullName is set only where DisplayName is shortened, which means this entry and items 11
        ' to 13.
        .Item(10).FullName = "Remove NC Replica"
        .Item(10).Description = "Delete a Domain Controller (DC) from the replica set for an application directory partition"
        .Item(10).Switch = "Remove nc replica"
        .Item(10).SyntaxPosition = 1
        .Item(10).Index = 10
        .Item(10).SubCommandsCollection = InitializeNTDSUtilityDomainMgmtRemNCReplicaData()

        .Item(11).DisplayName = "Select op target"
        .Item(11).FullName = "Select operation target"
        .Item(11).Description = "Select sites, servers, domains, roles and naming contexts"
        ' Like Connections, this entry has no Switch. Its submenu's Launch entry carries the
        ' command text "Select operation target", which matches the FullName above.
        .Item(11).SyntaxPosition = 1
        .Item(11).Index = 11
        .Item(11).SubCommandsCollection = InitializeNTDSUtilityDomainMgmtSelOpTargetData()

        .Item(12).DisplayName = "Set NC ref dom"
        .Item(12).FullName = "Set NC Reference Domain"
        .Item(12).Description = "Set the reference domain of an application directory partition"
        .Item(12).Switch = "Set nc reference domain"
        .Item(12).SyntaxPosition = 1
        .Item(12).Index = 12
        .Item(12).SubCommandsCollection = InitializeNTDSUtilityDomainMgmtSetNCRefDomainData

        .Item(13).DisplayName = "Set NC rpl Nt Dly"
        .Item(13).FullName = "Set NC Replicate Notification delay"
        .Item(13).Description = "Set the notification delays of a directory partition"
        .Item(13).Switch = "Set nc replicate notification delay"
        .Item(13).SyntaxPosition = 1
        .Item(13).Index = 13
        .Item(13).SubCommandsCollection = InitializeNTDSUtilityDomainMgmtSetNCReplNotDelayData()

        .Item(14).DisplayName = "<-Quit<"
        .Item(14).Switch = "Quit"
        .Item(14).SyntaxPosition = 1
        .Item(14).Index = 14
        .Item(14).ExecuteOnDBLClick = True

    End With

    ' The result is returned by assigning to the function name instead of using Return.
    InitializeNTDSUtilityDomainMgmtData = Item

End Function
End Module
