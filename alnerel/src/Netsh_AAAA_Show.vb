''' <summary>
''' Fills the Show branch of an AAAA command tree with seven selectable entries. Each entry gets
''' display text, a command-line switch and syntax position 4. Six of the entries get their child
''' lists from the matching Netsh_AAAA_Show_* builder functions, which return ready-made
''' collections. Version is marked as a leaf and gets no child list. The builder writes straight
''' into the shared NetCommandsVirtualListviewTrEE_ structure instead of building a separate copy.
''' </summary>
Module Netsh_AAAA_Show

    Public Function InitializeNetshAAAAShowData(parentIndeX_ As Integer) As MyCommandItemCollection
        ' Goes to the third child of the first child under the chosen top-level node. parentIndeX_
        ' and both of those positions must already exist, or the lookup fails before any field is
        ' set.
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection
            ' ReDim .Item(6) gives indices 0 to 6, which is why Count is set to 7 on the next
            ' line; the two values must change together when an entry is added or removed.
            ReDim .Item(6)
            .Count = 7
            .ExtractDataOfSelectedItemOnly = True
            .IsEndOfBranch = False
            ' -1 means that no entry is selected yet when the branch is first built.
            .CurrentlySelectedItemIndex = -1
            With .Item(0)
                .DisplayName = "Clients"
                .Switch = "Clients"
                .ExecuteOnDBLClick = True
                .SyntaxPosition = 4
                ' Each Index repeats the entry's own array position, so it has to be kept in step
                ' if entries are reordered.
                .Index = 0
                .SubCommandsCollection = Netsh_AAAA_Show_Clients.InitializeNetshAAAAShowClientsData()
            End With
            With .Item(1)
                .DisplayName = "Configuration"
                .Switch = "Config"
                .ExecuteOnDBLClick = True
                .SyntaxPosition = 4
                .Index = 1
                .SubCommandsCollection = Netsh_AAAA_Show_Config.InitializeNetshAAAAShowConfigData()
            End With
            With .Item(2)
                .DisplayName = "Con rqst policies"
                .FullName = "Connection Request Policies"
                .Switch = "connection_request_policies"
                .ExecuteOnDBLClick = True
                .SyntaxPosition = 4
                .Index = 2
                .SubCommandsCollection = Netsh_AAAA_Show_ConReqPolicies.InitializeNetshAAAAShowConReqPoliciesData()
            End With
            With .Item(3)
                .DisplayName = "Logging"
                .FullName = "Logging Settings"
                .Switch = "logging"
                .ExecuteOnDBLClick = True
                .SyntaxPosition = 4
                .Index = 3
                .SubCommandsCollection = Netsh_AAAA_Show_Logging.InitializeNetshAAAAShowLoggingData()
            End With
            With .Item(4)
                .DisplayName = "Rmt acc policies"
                .FullName = "Remote Access Policies"
                .Switch = "remote_access_policies"
                .ExecuteOnDBLClick = True
                .SyntaxPosition = 4
                .Index = 4
                .SubCommandsCollection = Netsh_AAAA_Show_RemAccPolicies.InitializeNetshAAAAShowRemAccPoliciesData()
            End With
            With .Item(5)
                .DisplayName = "Server settings"
                .Switch = "server_settings"
                .ExecuteOnDBLClick = True
                .SyntaxPosition = 4
                .Index = 5
                .SubCommandsCollection = Netsh_AAAA_Show_ServerSettings.InitializeNetshAAAAShowServerSettingsData()
            End With
            ' Version is the only entry here with IsLeaf set and without a child collection.
            With .Item(6)
                .DisplayName = "Version"
                .FullName = "Configuration Database version"
                .Switch = "version"
                .IsLeaf = True
                .ExecuteOnDBLClick = True
                .SyntaxPosition = 4
                .Index = 6
            End With
        End With
    End Function

End Module
