''' <summary>
''' Builds the top-level WinHTTP command menu, appending seven entries one at a time with ReDim
''' Preserve. Three entries run on double-click and four carry subcommand collections built by their
''' own initializers. All entries share one SyntaxPosition taken from the shared global counter,
''' which this function advances by one and leaves at that value.
''' </summary>
Module WinHTTP
    Public Function InitializeNetshWinHTTPData() As MyCommandItemCollection
        With InitializeNetshWinHTTPData
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            ' k starts at -1 and is raised before each item, so it is always the index being
            ' written; it ends at 6.
            Dim k As Integer = -1
            globalNextSyntaxPosition_ += 1
            ' For example, if the global is 4 on entry it becomes 5, i holds 5, and every item
            ' below gets SyntaxPosition 5.
            Dim i As Integer = globalNextSyntaxPosition_

            k += 1
            ' The global is set back to i before each item, so a change made to it while an
            ' earlier item's subcommands were built does not shift the next item's position.
            globalNextSyntaxPosition_ = i
            ' ReDim Preserve grows the array by one slot while keeping the items already written.
            ReDim Preserve .Item(k)
            .Item(k).DisplayName = "Dump"
            .Item(k).FullName = "Display configuration script"
            .Item(k).SyntaxPosition = i
            .Item(k).Switch = "dump"
            .Item(k).Index = k
            .Item(k).ExecuteOnDBLClick = True

            k += 1
            globalNextSyntaxPosition_ = i
            ReDim Preserve .Item(k)
            .Item(k).DisplayName = "flush logbuffer"
            .Item(k).FullName = "Flush the internal buffers for the log files"
            .Item(k).SyntaxPosition = i
            .Item(k).Switch = "flush logbuffer"
            .Item(k).Index = k
            .Item(k).ExecuteOnDBLClick = True

            k += 1
            globalNextSyntaxPosition_ = i
            ReDim Preserve .Item(k)
            .Item(k).DisplayName = "import proxy"
            .Item(k).FullName = "Import the proxy settings in the Internet Explorer Web browser's Internet Options."
            .Item(k).SyntaxPosition = i
            .Item(k).Switch = "import proxy"
            .Item(k).Index = k
            .Item(k).SubCommandsCollection = InitializeNetshWinHTTPImportProxyData()

            k += 1
            globalNextSyntaxPosition_ = i
            ReDim Preserve .Item(k)
            .Item(k).DisplayName = "Help"
            .Item(k).SyntaxPosition = i
            .Item(k).Switch = "?"
            .Item(k).Index = k
            .Item(k).ExecuteOnDBLClick = True

            k += 1
            globalNextSyntaxPosition_ = i
            ReDim Preserve .Item(k)
            .Item(k).DisplayName = "reset"
            .Item(k).FullName = "Reset configuration"
            .Item(k).SyntaxPosition = i
            .Item(k).Switch = "reset"
            .Item(k).Index = k
            .Item(k).SubCommandsCollection = InitializeNetshWinHTTPResetData()

            k += 1
            globalNextSyntaxPosition_ = i
            ReDim Preserve .Item(k)
            .Item(k).DisplayName = "set"
            .Item(k).FullName = "set Configuration settings"
            .Item(k).SyntaxPosition = i
            .Item(k).Switch = "set"
            .Item(k).Index = k
            .Item(k).SubCommandsCollection = InitializeNetshWinHTTPSetData()

            k += 1
            globalNextSyntaxPosition_ = i
            ReDim Preserve .Item(k)
            .Item(k).DisplayName = "Show"
            .Item(k).FullName = "Displays the current WinHTTP proxy setting"
            .Item(k).SyntaxPosition = i
            .Item(k).Switch = "show"
            .Item(k).Index = k
            .Item(k).SubCommandsCollection = InitializeNetshWinHTTPShowData()
            ' Count is set only here, after the last item, as k + 1, which is 7, so any new item
            ' must be added above this line to be counted.
            .Count = k + 1
        End With
    End Function
End Module
