''' <summary>
''' Builds the five-entry menu for the Add branch: four keyword entries whose child collections come
''' from calling their own initializers during this build, and a help entry. Each call therefore
''' builds the whole Add subtree afresh.
''' </summary>
Module RemoteAccess_RemoteAccess_Add

#Region " netsh  RemoteAccess Add Data Functions "

    Public Function InitializeNetshRemoteAccessRemoteAccessAddData() As MyCommandItemCollection

        Dim locMyCommandItemCollection As MyCommandItemCollection
        With locMyCommandItemCollection
            ' Slots 0 through 4 match Count = 5, so change both together when adding an entry.
            ReDim .Item(4)

            .Count = 5
            ' This menu level sets True, while the end-of-branch collections below it use False.
            .ExtractDataOfSelectedItemOnly = True
            ' -1 lies outside indexes 0 to 4, so no entry starts selected.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh RemoteAccess Add"

        End With

        With locMyCommandItemCollection.Item(0)

            .DisplayName = "Auth type"
            .FullName = "Type of Authentication the Remote Access Server will Negotiate"
            .Switch = "authtype"
            .SyntaxPosition = 6
            .Index = 0
            .SubCommandsCollection = InitializeNetshRemoteAccessRemoteAccessAddAuthTypeData()
        End With

        With locMyCommandItemCollection.Item(1)

            .DisplayName = "Link"
            .FullName = "Link Properties PPP will Negotiate"
            .Switch = "link"
            .SyntaxPosition = 6
            .Index = 1
            .SubCommandsCollection = InitializeNetshRemoteAccessRemoteAccessAddLinkData()
        End With

        With locMyCommandItemCollection.Item(2)

            .DisplayName = "Multi link"
            .FullName = "MultiLink Type PPP will Negotiate"
            .Switch = "multilink"
            .SyntaxPosition = 6
            .Index = 2
            .SubCommandsCollection = InitializeNetshRemoteAccessRemoteAccessAddMultiLinkData()
        End With

        With locMyCommandItemCollection.Item(3)

            .DisplayName = "Registered srv"
            .FullName = "Register a Computer as a Remote Access Server in Active Directory"
            .Switch = "registeredserver"
            .SyntaxPosition = 6
            .Index = 3
            ' Only this keyword entry is also a double-click leaf, yet it still receives its
            ' parameter collection.
            .ExecuteOnDBLClick = True
            .IsLeaf = True
            .SubCommandsCollection = InitializeNetshRemoteAccessRemoteAccessAddRegisteredServerData()
        End With

        With locMyCommandItemCollection.Item(4)

            .DisplayName = "Help"
            .Switch = "?"
            ' Help sits at syntax position 5, one below the 6 shared by the keyword entries, and
            ' has no child collection.
            .SyntaxPosition = 5
            .Index = 4
            .ExecuteOnDBLClick = True
        End With


        Return locMyCommandItemCollection


    End Function

#End Region

End Module
