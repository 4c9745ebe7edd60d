Option Strict Off
Option Explicit On

Imports System
Imports Microsoft.VisualBasic

''' <summary>
''' Sub-menu for the Connections entry of the configurable-settings menu, with eight entries in
''' slots 0 to 7.
''' </summary>
Module NTDSUtilityConfigSettingsConnections
    '---------------------------------------------------------------------
    'NTDSUtil - -- Config settings Connections - command
    '---------------------------------------------------------------------

    Function InitializeNTDSUtilityConfigSettingsConnectionsData() As MyCommandItemCollection
        Dim result As New MyCommandItemCollection

        With result
            ' Eight slots, 0 to 7. Count below has to match, and each entry's Index equals its
            ' slot.
            ReDim .Item(0 To 8 - 1)
            .Count = 8
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1


            .Item(0).DisplayName = ">Launch->"
            'the following switch is the only one that is passed to cmd.exe
            .Item(0).Switch = "Connections"
            .Item(0).SyntaxPosition = 1
            .Item(0).Index = 0
            .Item(0).IsLeaf = True
            .Item(0).ExecuteOnDBLClick = True

            .Item(1).DisplayName = "Clear credentials"
            .Item(1).Description = "Clear prior connection credentials"
            'the following switch is the only one that is passed to cmd.exe
            .Item(1).Switch = "Clear creds"
            .Item(1).SyntaxPosition = 1
            .Item(1).Index = 1
            .Item(1).ExecuteOnDBLClick = True
            .Item(1).IsLeaf = True

            .Item(2).DisplayName = "Connect to dom"
            .Item(2).Description = "Connect to domain"
            'the following switch is the only one that is passed to cmd.exe
            .Item(2).Switch = "Connect to domain"
            .Item(2).SyntaxPosition = 1
            .Item(2).Index = 2
            ' The domain, server and credential entries open child collections and have no
            ' ExecuteOnDBLClick.
            .Item(2).SubCommandsCollection = NTDSUtility_ConfigSettings_Connections_ConnToDomain.InitializeNTDSUtilityConfigSettingsConnectionsConnToDomainData()

            .Item(3).DisplayName = "Connect to srv"
            .Item(3).Description = "Connect to server, DNS name or IP address"
            'the following switch is the only one that is passed to cmd.exe
            .Item(3).Switch = "Connect to server"
            .Item(3).SyntaxPosition = 1
            .Item(3).Index = 3
            .Item(3).SubCommandsCollection = NTDSUtility_ConfigSettings_Connections_ConnToServer.InitializeNTDSUtilityConfigSettingsConnectionsConnToServerData()

            .Item(4).DisplayName = "Help"
            'the following switch is the only one that is passed to cmd.exe
            .Item(4).Switch = "Help"
            .Item(4).SyntaxPosition = 1
            .Item(4).Index = 4
            .Item(4).IsLeaf = True
            .Item(4).ExecuteOnDBLClick = True

            .Item(5).DisplayName = "Information"
            .Item(5).Description = "Show connection information"
            'the following switch is the only one that is passed to cmd.exe
            .Item(5).Switch = "Info"
            .Item(5).SyntaxPosition = 1
            .Item(5).Index = 5
            .Item(5).ExecuteOnDBLClick = True
            .Item(5).IsLeaf = True

            .Item(6).DisplayName = "Set credentials"
            .Item(6).Description = "Set connection credentials"
            'the following switch is the only one that is passed to cmd.exe
            .Item(6).Switch = "Set creds"
            .Item(6).SyntaxPosition = 1
            .Item(6).Index = 6
            .Item(6).SubCommandsCollection = NTDSUtility_ConfigSettings_Connections_SetCreds.InitializeNTDSUtilityConfigSettingsConnectionsSetCredsData()

            ' Quit is the last slot. It runs on double-click and has no child collection.
            .Item(7).DisplayName = "<-Quit<"
            'the following switch is the only one that is passed to cmd.exe
            .Item(7).Switch = "Quit"
            .Item(7).SyntaxPosition = 1
            .Item(7).Index = 7
            .Item(7).ExecuteOnDBLClick = True
        End With

        InitializeNTDSUtilityConfigSettingsConnectionsData = result
    End Function
End Module
