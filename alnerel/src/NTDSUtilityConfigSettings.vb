Option Strict Off
Option Explicit On

Imports System
Imports Microsoft.VisualBasic

''' <summary>
''' Top-level menu for the configurable-settings mode. Each entry's Switch is the text sent when
''' that entry is run, and it can differ from the shown name.
''' </summary>
Module NTDSUtilityConfigSettings
    '---------------------------------------------------------------------
    'NTDSUtil - Configurable Settings   --- command
    '---------------------------------------------------------------------

    Function InitializeNTDSUtilityConfigSettingsData() As MyCommandItemCollection
        Dim result As New MyCommandItemCollection

        With result
            ' Exactly nine slots, 0 to 8. Count on the next line must always equal the slot count,
            ' so change both whenever an entry is added or removed.
            ReDim .Item(0 To 9 - 1)
            .Count = 9
            ' True here, while the end-of-branch parameter lists in these files set it to False.
            .ExtractDataOfSelectedItemOnly = True
            ' Starts at -1, which is outside the valid index range 0 to 8.
            .CurrentlySelectedItemIndex = -1


            .Item(0).DisplayName = ">Launch->"
            .Item(0).Description = "Launch Configurable settings->"
            'the following switch is the only one that is passed to cmd.exe
            .Item(0).Switch = "Configurable settings"
            .Item(0).SyntaxPosition = 1
            ' Index equals the slot number. Every entry below keeps Index equal to its position in
            ' the array.
            .Item(0).Index = 0
            .Item(0).IsLeaf = True
            .Item(0).ExecuteOnDBLClick = True

            .Item(1).DisplayName = "Cancel changes"
            .Item(1).Description = "Cancel the changes made but not yet commited"
            'the following switch is the only one that is passed to cmd.exe
            .Item(1).Switch = "Cancel changes"
            .Item(1).SyntaxPosition = 1
            .Item(1).Index = 1
            .Item(1).ExecuteOnDBLClick = True
            .Item(1).IsLeaf = True

            .Item(2).DisplayName = "Commit changes"
            .Item(2).Description = "Commit the changes made to the server"
            'the following switch is the only one that is passed to cmd.exe
            .Item(2).Switch = "Commit changes"
            .Item(2).SyntaxPosition = 1
            .Item(2).Index = 2
            .Item(2).IsLeaf = True
            .Item(2).ExecuteOnDBLClick = True

            .Item(3).DisplayName = "Connections"
            .Item(3).Description = "Invoke the server connections submenu"
            .Item(3).SyntaxPosition = 1
            .Item(3).Index = 3
            ' Entries with a child collection leave IsLeaf unset. The child is built again on
            ' every call here.
            .Item(3).SubCommandsCollection = NTDSUtilityConfigSettingsConnections.InitializeNTDSUtilityConfigSettingsConnectionsData()

            .Item(4).DisplayName = "Help"
            'the following switch is the only one that is passed to cmd.exe
            .Item(4).Switch = "Help"
            .Item(4).SyntaxPosition = 1
            .Item(4).Index = 4
            .Item(4).ExecuteOnDBLClick = True

            .Item(5).DisplayName = "List"
            .Item(5).Description = "List the names of the supported configurable settings"
            'the following switch is the only one that is passed to cmd.exe
            .Item(5).Switch = "List"
            .Item(5).SyntaxPosition = 1
            .Item(5).Index = 5
            .Item(5).ExecuteOnDBLClick = True

            .Item(6).DisplayName = "Set"
            .Item(6).Description = "Set the configurable setting"
            'the following switch is the only one that is passed to cmd.exe
            .Item(6).Switch = "Set"
            .Item(6).SyntaxPosition = 1
            .Item(6).Index = 6
            .Item(6).SubCommandsCollection = NTDSUtility_ConfigSettings_Set.InitializeNTDSUtilityConfigSettingsSetData()


            .Item(7).DisplayName = "Show values"
            .Item(7).Description = "Display values of configurable settings"
            'the following switch is the only one that is passed to cmd.exe
            .Item(7).Switch = "Show values"
            .Item(7).SyntaxPosition = 1
            .Item(7).Index = 7
            .Item(7).ExecuteOnDBLClick = True
            .Item(7).IsLeaf = True


            .Item(8).DisplayName = "<- Quit <"
            'the following switch is the only one that is passed to cmd.exe
            .Item(8).Switch = "Quit"
            .Item(8).SyntaxPosition = 1
            .Item(8).Index = 8
            .Item(8).ExecuteOnDBLClick = True
        End With

        InitializeNTDSUtilityConfigSettingsData = result
    End Function
End Module
