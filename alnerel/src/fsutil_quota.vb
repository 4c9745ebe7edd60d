''' <summary>
''' Builds the quota menu level: six alternative entries, all at SyntaxPosition 3, each with a
''' Description and a Switch. Five of them hold an argument collection from their own module's
''' initializer, built eagerly here. The last, Violations, gets no such collection and is flagged
''' instead as a leaf that executes on double click.
''' </summary>
Module FSUtil_Quota
    Public Function InitializeFSUtilQuotaData() As MyCommandItemCollection

        Dim oMyCommandItemCollection As MyCommandItemCollection

        oMyCommandItemCollection = New MyCommandItemCollection

        With oMyCommandItemCollection
            ' Slots 0 to 5 from ReDim .Item(5) must agree with Count 6.
            ReDim .Item(5)
            .Count = 6
            .ExtractDataOfSelectedItemOnly = True   'So when the execute button is pressed we won't save the data that isn't needed.

            ' -1 lies outside the valid slots 0 to 5, so no entry starts out selected.
            .CurrentlySelectedItemIndex = -1

            ' On every entry Index equals the array slot; keep them in step if entries are
            ' reordered or added.
            .Item(0).DisplayName = "Disable"
            .Item(0).Description = "Disable quota tracking and enforcement on the specified volume"
            .Item(0).Switch = "disable"
            .Item(0).SyntaxPosition = 3
            .Item(0).Index = 0
            .Item(0).SubCommandsCollection = FSUtil_Quota_Disable.InitializeFSUtilQuotaDisableData()

            .Item(1).DisplayName = "Enforce"
            .Item(1).Description = "Enforce quota usage on the specified volume"
            .Item(1).Switch = "enforce"
            .Item(1).SyntaxPosition = 3
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = FSUtil_Quota_Enforce.InitializeFSUtilQuotaEnforceData()

            .Item(2).DisplayName = "Modify"
            .Item(2).Description = "Modify an existing disk quota or create a new quota"
            .Item(2).Switch = "modify"
            .Item(2).SyntaxPosition = 3
            .Item(2).Index = 2
            .Item(2).SubCommandsCollection = FSUtil_Quota_Modify.InitializeFSUtilQuotaModifyData()

            .Item(3).DisplayName = "Query"
            .Item(3).Description = "List existing disk quotas"
            .Item(3).Switch = "query"
            .Item(3).SyntaxPosition = 3
            .Item(3).Index = 3
            .Item(3).SubCommandsCollection = FSUtil_Quota_Query.InitializeFSUtilQuotaQueryData()

            .Item(4).DisplayName = "Track"
            .Item(4).Description = "Track disk usage on the specified volume"
            .Item(4).Switch = "track"
            .Item(4).SyntaxPosition = 3
            .Item(4).Index = 4
            .Item(4).SubCommandsCollection = FSUtil_Quota_Track.InitializeFSUtilQuotaTrackData()



            'QUOTA VIOLATIONS
            .Item(5).DisplayName = "Violations"
            .Item(5).Description = "Search the system and application logs and display a message to indicate that quota violations have been detected or that a user has reached a quota threshold or quota limit"
            .Item(5).Switch = "violations"
            .Item(5).SyntaxPosition = 3
            .Item(5).Index = 5
            ' Unlike the other five entries, Violations is given no SubCommandsCollection;
            ' ExecuteOnDBLClick and IsLeaf are set in its place, so it has no argument level below
            ' it.
            .Item(5).ExecuteOnDBLClick = True
            .Item(5).IsLeaf = True

        End With

        Return oMyCommandItemCollection

    End Function
End Module
