' Builds the SyncIntervalinSeconds registry menu. Display, Set and Help are siblings at one syntax
' position. Display and Set each point at a sub-collection that is built while
' globalNextSyntaxPosition_ is one higher than on entry.
Option Explicit On
Option Strict On
Module Initialize_DFSUtil_Server_Registry_Sync_Interval_Data

    Function InitializeDFSUtilServerRegistrySyncIntervalData() As MyCommandItemCollection
        Dim myCommandItemCollectioN_ As MyCommandItemCollection = Nothing
        With myCommandItemCollectioN_
            .ExtractDataOfSelectedItemOnly = True   'do not extract data from subitems. Primary command - has no decendants
            .CurrentlySelectedItemIndex = -1
            Dim indeX As Integer = -1
            ' The global stays raised for the whole build, so the items and sub-builders see the
            ' deeper level. The matching decrement before the return keeps the caller's later
            ' siblings at their own depth.
            globalNextSyntaxPosition_ += 1

            indeX += 1
            ReDim Preserve .Item(indeX)
            .Item(indeX).DisplayName = "Display"
            .Item(indeX).Description = "display the registry key SyncIntervalinSeconds on a server"
            .Item(indeX).SyntaxPosition = globalNextSyntaxPosition_
            .Item(indeX).Switch = ""
            .Item(indeX).Index = indeX
            .Item(indeX).SubCommandsCollection = InitializeDFSUtilServerRegistryDFSDNSConfigDisplayData()

            indeX += 1
            ReDim Preserve .Item(indeX)
            .Item(indeX).DisplayName = "Set"
            .Item(indeX).Description = "Set the SyncIntervalinSeconds key in server registry"
            .Item(indeX).SyntaxPosition = globalNextSyntaxPosition_
            .Item(indeX).Switch = "set"
            .Item(indeX).Index = indeX
            ' Set takes its fields from the LDAP timeout Set builder, not from a builder of its
            ' own.
            .Item(indeX).SubCommandsCollection = InitializeDFSUtilServerRegistryLDAPTimeoutSetData()

            indeX += 1
            ReDim Preserve .Item(indeX)
            .Item(indeX).DisplayName = "Help"
            .Item(indeX).SyntaxPosition = globalNextSyntaxPosition_
            .Item(indeX).Switch = "/?"
            .Item(indeX).ExecuteOnDBLClick = True
            .Item(indeX).Index = indeX

            ' There are three items, so Count is 3.
            .Count = indeX + 1
            globalNextSyntaxPosition_ -= 1
        End With
        Return myCommandItemCollectioN_
    End Function

End Module
