''' <summary>
''' Builds the five-entry menu for the Delete branch. It matches the Add menu in switches, syntax
''' positions and flags, but wires each keyword entry to a Delete initializer. Every child
''' collection is built during this call, so the returned value carries the whole Delete subtree.
''' </summary>
Module RemoteAccess_RemoteAccess_Delete

#Region " netsh  RemoteAccess Delete Data Functions "

    Public Function InitializeNetshRemoteAccessRemoteAccessDeleteData() As MyCommandItemCollection

        Dim locMyCommandItemCollection As MyCommandItemCollection
        With locMyCommandItemCollection
            ' Slots 0 through 4 match Count = 5, so change both together when adding an entry.
            ReDim .Item(4)

            .Count = 5
            ' This menu level sets True, while the end-of-branch collections below it use False.
            .ExtractDataOfSelectedItemOnly = True
            ' -1 lies outside indexes 0 to 4, so no entry starts selected.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh RemoteAccess Delete"

        End With

        With locMyCommandItemCollection.Item(0)

            .DisplayName = "Auth type"
            .FullName = "Type of Authentication the Remote Access Server will Negotiate"
            .Switch = "authtype"
            .SyntaxPosition = 6
            .Index = 0
            .SubCommandsCollection = InitializeNetshRemoteAccessRemoteAccessDeleteAuthTypeData()
        End With

        With locMyCommandItemCollection.Item(1)

            .DisplayName = "Link"
            .FullName = "Link Properties PPP will Negotiate"
            .Switch = "link"
            .SyntaxPosition = 6
            .Index = 1
            .SubCommandsCollection = InitializeNetshRemoteAccessRemoteAccessDeleteLinkData()
        End With

        With locMyCommandItemCollection.Item(2)

            .DisplayName = "Multi link"
            .FullName = "MultiLink Type PPP will Negotiate"
            .Switch = "multilink"
            .SyntaxPosition = 6
            .Index = 2
            .SubCommandsCollection = InitializeNetshRemoteAccessRemoteAccessDeleteMultiLinkData()
        End With

        With locMyCommandItemCollection.Item(3)

            .DisplayName = "Registered srv"
            .FullName = "Un-Register a Computer as a Remote Access Server in Active Directory"
            .Switch = "registeredserver"
            .SyntaxPosition = 6
            .Index = 3
            .ExecuteOnDBLClick = True
            ' This is the only keyword entry marked as a double-click leaf, and it still gets the
            ' domain and server page as its child.
            .IsLeaf = True
            .SubCommandsCollection = InitializeNetshRemoteAccessRemoteAccessDeleteRegisteredServerData()
        End With

        With locMyCommandItemCollection.Item(4)

            ' Help takes syntax position 5, below the 6 shared by the keyword entries, and carries
            ' no child collection.
            .DisplayName = "Help"
            .Switch = "?"
            .SyntaxPosition = 5
            .Index = 4
            .ExecuteOnDBLClick = True
        End With


        Return locMyCommandItemCollection


    End Function

#End Region

End Module
