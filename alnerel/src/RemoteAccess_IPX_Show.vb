' Builds the menu level for the IPX show commands: a config entry and a help entry, both at fixed
' position 5. The config entry gets its child level from the show config initializer when this
' function runs. Unlike its siblings, this function ends with an explicit Return of the
' function-name variable.
Option Strict Off
Option Explicit On

Module RemoteAccess_IPX_Show

    Public Function InitializeNetshRemoteAccessIPXShowData() As MyCommandItemCollection

        ReDim InitializeNetshRemoteAccessIPXShowData.Item(1)
        ' Two slots from upper bound 1, matching Count = 2.
        InitializeNetshRemoteAccessIPXShowData.Count = 2

        InitializeNetshRemoteAccessIPXShowData.ExtractDataOfSelectedItemOnly = True
        InitializeNetshRemoteAccessIPXShowData.CurrentlySelectedItemIndex = -1

        InitializeNetshRemoteAccessIPXShowData.ParentName = "Netsh RemoteAccess ipx show"

        With InitializeNetshRemoteAccessIPXShowData
            With .Item(0)
                '        config [> <file>]
                .DisplayName = "Configuration"
                .FullName = "Current Remote Access IPX Configuration"
                .Switch = "config"
                .SyntaxPosition = 5
                .Index = 0
                ' Config has both ExecuteOnDBLClick and a child level, whereas the IPX set
                ' commands have only child levels.
                .ExecuteOnDBLClick = True

                .SubCommandsCollection = InitializeNetshRemoteAccessIPXShowConfigData

            End With

            With .Item(1)
                .DisplayName = "Help"
                .Switch = "?"
                .SyntaxPosition = 5
                .Index = 1
                .ExecuteOnDBLClick = True
            End With
        End With

        Return InitializeNetshRemoteAccessIPXShowData
    End Function

End Module
