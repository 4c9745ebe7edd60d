''' <summary>
''' Builds the menu under the WinHTTP reset command: proxy, tracing and help entries, each run
''' directly on double-click and none with a nested list. They share one syntax position, drawn once
''' from the global counter.
''' </summary>
Module WinHTTP_Reset

Function InitializeNetshWinHTTPResetData() As alnerel.MyCommandItemCollection

    With InitializeNetshWinHTTPResetData
        .ExtractDataOfSelectedItemOnly = True
        .CurrentlySelectedItemIndex = -1
        Dim lclIndex As Integer = -1
        Dim outerNextSyntaxPosition As Integer

        globalNextSyntaxPosition_ += 1
        ' Each entry gets this value. No entry here builds a nested list, so the per-entry resets
        ' below leave the counter where it is.
        outerNextSyntaxPosition = globalNextSyntaxPosition_

        lclIndex += 1
        globalNextSyntaxPosition_ = outerNextSyntaxPosition
        ReDim Preserve .Item(lclIndex)
        With .Item(lclIndex)
            .DisplayName = "proxy"
            .FullName = "Resets the WinHTTP proxy setting to DIRECT"
            .SyntaxPosition = outerNextSyntaxPosition
            .Switch = "proxy"
            .Index = lclIndex
            .ExecuteOnDBLClick = True
        End With

        lclIndex += 1
        globalNextSyntaxPosition_ = outerNextSyntaxPosition
        ReDim Preserve .Item(lclIndex)
        With .Item(lclIndex)
            .DisplayName = "tracing"
            .FullName = "Resets the WinHTTP trace parameters to the default settings"
            .SyntaxPosition = outerNextSyntaxPosition
            .Switch = "tracing"
            .Index = lclIndex
            .ExecuteOnDBLClick = True
        End With

        lclIndex += 1
        globalNextSyntaxPosition_ = outerNextSyntaxPosition
        ReDim Preserve .Item(lclIndex)
        With .Item(lclIndex)
            .DisplayName = "Help"
            .SyntaxPosition = outerNextSyntaxPosition
            .Switch = "?"
            .Index = lclIndex
            .ExecuteOnDBLClick = True
        End With

        ' Three entries at indexes 0 to 2 give Count 3. The counter is left one above its value on
        ' entry.
        .Count = lclIndex + 1
    End With

End Function

End Module
