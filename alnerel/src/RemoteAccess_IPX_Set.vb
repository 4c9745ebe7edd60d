' Builds the menu level for the IPX set commands. It has five command entries (access,
' negotiation, netassign, nodereq, pool) and a help entry, all at syntax position 5. Each command
' entry gets its child level by calling the matching initializer while this function runs, so one
' call builds the whole IPX set subtree. None of this touches globalNextSyntaxPosition_; every
' position is a fixed number.
Option Strict Off
Option Explicit On

Module RemoteAccess_IPX_Set

Public Function InitializeNetshRemoteAccessIPXSetData() As MyCommandItemCollection

    ' Upper bound 5 gives six slots, indices 0 through 5, which matches Count = 6. Adding a
    ' command means raising both numbers together, or the last With .Item block falls outside the
    ' array.
    ReDim InitializeNetshRemoteAccessIPXSetData.Item(5)
    InitializeNetshRemoteAccessIPXSetData.Count = 6

    InitializeNetshRemoteAccessIPXSetData.ExtractDataOfSelectedItemOnly = True
    ' -1 lies below every valid index 0..Count-1, so no entry starts out selected.
    InitializeNetshRemoteAccessIPXSetData.CurrentlySelectedItemIndex = -1

    InitializeNetshRemoteAccessIPXSetData.ParentName = "Netsh RemoteAccess ipx Set"

    With InitializeNetshRemoteAccessIPXSetData
        With .Item(0)
        '        access {all | serveronly}
        .DisplayName = "Access"
        .FullName = "Whether Clients will be given Access beyond the Remote Access " & _
                    "Server"
        .Switch = "access"
        .SyntaxPosition = 5
        .Index = 0

            ' The child level is built right here, when this entry is filled in, not when the user
            ' later opens the entry.
            .SubCommandsCollection = InitializeNetshRemoteAccessIPXSetAccessData
        End With

        With .Item(1)
            '        negotiation [allow | deny]
            .DisplayName = "Negotiation"
            .FullName = "Whether IPX is Negotiated for Client Remote Access Connections"
            .Switch = "negotiation"
            .SyntaxPosition = 5
            .Index = 1

            .SubCommandsCollection = InitializeNetshRemoteAccessIPXSetNegotiationData

        End With

        With .Item(2)
            '        netassign mode={auto | pool | autosame | poolsame}
            .DisplayName = "Net assign"
            .FullName = "Method by which the Remote Access Server Assigns IPX Addresse" & _
                       "s"
            .Switch = "netassign"
            .SyntaxPosition = 5
            .Index = 2

            .SubCommandsCollection = InitializeNetshRemoteAccessIPXSetNetAssignData

        End With

        With .Item(3)

            '        nodereq [allow | deny]
            .DisplayName = "Node request"
            .FullName = "Whether Clients can Request their Own IPX Node Numbers"
            .Switch = "nodereq"
            .SyntaxPosition = 5
            .Index = 3

            .SubCommandsCollection = InitializeNetshRemoteAccessIPXSetNodeRequestData

        End With

        With .Item(4)

            '        pool firstnet=<firstnet> size=<size>
            .DisplayName = "Pool"
            .FullName = "Remote Access IPX Address Pool"
            .Switch = "pool"
            .SyntaxPosition = 5
            .Index = 4

            .SubCommandsCollection = InitializeNetshRemoteAccessIPXSetPoolData

        End With

        ' The help entry has no child level. It is the only entry in this level that sets
        ' ExecuteOnDBLClick.
        With .Item(5)
            .DisplayName = "Help"
            .Switch = "?"
            .SyntaxPosition = 5
            .Index = 5
            .ExecuteOnDBLClick = True
        End With
    End With
End Function


End Module
