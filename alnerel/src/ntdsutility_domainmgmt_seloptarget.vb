' Builds the Select operation target submenu with six entries: Launch, Connections, Help, a List
' submenu, a Select submenu, and Quit. List and Select carry no Switch, and each of their children
' holds the full command text instead. Launch, Help and Quit are leaves that run on double-click.
Option Strict On
Option Explicit On 
Imports Microsoft.Win32 '.Registry, RegistryKey
Imports System.Security.Permissions
Module NTDSUtility_DomainMgmt_SelOpTarget
Friend Function InitializeNTDSUtilityDomainMgmtSelOpTargetData() As alnerel.MyCommandItemCollection

    Dim Item As alnerel.MyCommandItemCollection

    With Item

        ' Upper bound 5 gives six slots, indices 0 to 5, matching Count = 6.
        ReDim .Item(5)
        .Count = 6
        .ExtractDataOfSelectedItemOnly = True
        .CurrentlySelectedItemIndex = -1

        .Item(0).DisplayName = ">Launch->"
        ' This Switch repeats the parent entry's FullName "Select operation target", which
        ' supplies the command text that the parent entry itself lacks.
        .Item(0).FullName = "Launch Select operation target"
        .Item(0).Switch = "Select operation target"
        .Item(0).SyntaxPosition = 1
        .Item(0).Index = 0
        .Item(0).IsLeaf = True
        .Item(0).ExecuteOnDBLClick = True

        .Item(1).DisplayName = "Connections"
        .Item(1).Description = "Connect to a specific domain controller"
        .Item(1).SyntaxPosition = 1
        .Item(1).Index = 1
        ' This uses the same Connections builder as the domain-management menu, so both menus
        ' present the same choices.
        .Item(1).SubCommandsCollection = InitializeNTDSUtilityConfigSettingsConnectionsData()

        .Item(2).DisplayName = "Help"
        .Item(2).Switch = "Help"
        .Item(2).SyntaxPosition = 1
        .Item(2).Index = 2
        .Item(2).IsLeaf = True
        .Item(2).ExecuteOnDBLClick = True

        .Item(3).DisplayName = "List"
        .Item(3).SyntaxPosition = 1
        .Item(3).Index = 3
        ' The List and Select submenus are built during this call, each by its own builder.
        .Item(3).SubCommandsCollection = InitializeNTDSUtilityDomainMgmtSelOpTargetListData()

        .Item(4).DisplayName = "Select"
        .Item(4).SyntaxPosition = 1
        .Item(4).Index = 4
        .Item(4).SubCommandsCollection = InitializeNTDSUtilityDomainMgmtSelOpTargetSelectData()

        .Item(5).DisplayName = "<-Quit<"
        .Item(5).Switch = "Quit"
        .Item(5).SyntaxPosition = 1
        .Item(5).Index = 5
        .Item(5).ExecuteOnDBLClick = True
        .Item(5).IsLeaf = True



    End With

    InitializeNTDSUtilityDomainMgmtSelOpTargetData = Item

End Function
End Module
