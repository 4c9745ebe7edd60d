''' <summary>
''' Builds the six-entry action menu for web-site commands: create, delete, pause, query, start and
''' stop. Each entry pairs a display name and switch with the field collection returned by the
''' matching per-action module. The function fills its own return value inside the With block, so
''' the result is exactly what these assignments leave.
''' </summary>
Module IIS_WebSite
    Public Function InitializeIISWebSiteData() As myCommandItemCollection
        With InitializeIISWebSiteData
            ' ReDim .Item(5) makes indices 0 through 5, so Count must be 6, and each entry's index
            ' repeats its array position.
            ReDim .Item(5)
            .Count = 6
            .ExtractDataOfSelectedItemOnly = True
            ' The value -1 lies outside 0..5, so no action starts selected.
            .currentlySelectedItemIndex = -1

            .Item(0).displayName = "Create"
            .Item(0).switch = "/create"
            ' Every action switch sits at syntax position 5, and the fields in each action's
            ' collection use 6 and 7.
            .Item(0).syntaxPosition = 5
            .Item(0).index = 0
            .Item(0).subCommandsCollection = IIS_WebSite_Create.InitializeIISWebSiteCreateData

            .Item(1).displayName = "Delete"
            .Item(1).switch = "/delete"
            .Item(1).syntaxPosition = 5
            .Item(1).index = 1
            .Item(1).subCommandsCollection = IIS_WebSite_Delete.InitializeIISWebSiteDeleteData

            .Item(2).displayName = "Pause"
            .Item(2).switch = "/pause"
            .Item(2).syntaxPosition = 5
            .Item(2).index = 2
            .Item(2).subCommandsCollection = IIS_WebSite_Pause.InitializeIISWebSitePauseData

            .Item(3).displayName = "Query"
            .Item(3).switch = "/query"
            .Item(3).syntaxPosition = 5
            .Item(3).index = 3
            .Item(3).executeOnDBLClick = True
            .Item(3).subCommandsCollection = IIS_WebSite_Query.InitializeIISWebSiteQueryData

            .Item(4).displayName = "Start"
            .Item(4).switch = "/start"
            .Item(4).syntaxPosition = 5
            .Item(4).index = 4
            .Item(4).subCommandsCollection = IIS_WebSite_Start.InitializeIISWebSiteStartData

            .Item(5).displayName = "Stop"
            .Item(5).switch = "/stop"
            .Item(5).syntaxPosition = 5
            .Item(5).index = 5
            .Item(5).subCommandsCollection = IIS_WebSite_Stop.InitializeIISWebSiteStopData
        End With
    End Function
End Module
