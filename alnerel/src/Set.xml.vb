''' <summary>
''' Builds the menu under the WinHTTP set command: a proxy entry and a tracing entry that each open
''' a parameter list, plus a help entry. The counter is reset to this level's position before each
''' entry, so both nested lists start from the same value.
''' </summary>
Module WinHTTP_Set

Function InitializeNetshWinHTTPSetData() As alnerel.MyCommandItemCollection
   
    With InitializeNetshWinHTTPSetData
        .ExtractDataOfSelectedItemOnly = True
        .CurrentlySelectedItemIndex = -1
        Dim lclIndex As Integer = -1
        Dim outerNextSyntaxPosition As Integer

        globalNextSyntaxPosition_ += 1
        outerNextSyntaxPosition = globalNextSyntaxPosition_

        lclIndex += 1
        globalNextSyntaxPosition_ = outerNextSyntaxPosition
        ReDim Preserve .Item(lclIndex)
        With .Item(lclIndex)
            .DisplayName = "proxy"
            .FullName = "Configure the WinHTTP proxy setting"
            .SyntaxPosition = outerNextSyntaxPosition
            .Switch = "proxy"
            .Index = lclIndex
            ' This builder runs with the counter at this level's position P and leaves it at P+1.
            .SubCommandsCollection = WinHTTP_Set_Proxy.InitializeNetshWinHTTPSetProxyData()
        End With

        lclIndex += 1
        ' Without this reset, the tracing list would start from P+1 instead of P, and its items
        ' would sit one position deeper than the proxy items.
        globalNextSyntaxPosition_ = outerNextSyntaxPosition
        ReDim Preserve .Item(lclIndex)
        With .Item(lclIndex)
            .DisplayName = "tracing"
            .FullName = "Configure the WinHTTP tracing parameters"
            .SyntaxPosition = outerNextSyntaxPosition
            .Switch = "tracing"
            .Index = lclIndex
            .SubCommandsCollection = WinHTTP_Set_Tracing.InitializeNetshWinHTTPSetTracingData()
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

        .Count = lclIndex + 1
    End With

End Function

End Module
