''' <summary>
''' Builds the menu under the WinHTTP show command: proxy, tracing and help entries, each run on
''' double-click and none with nested choices. All three share one syntax position, taken by
''' advancing the global counter once.
''' </summary>
Module WinHTTP_Show
    
    Public Function InitializeNetshWinHTTPShowData() As alnerel.MyCommandItemCollection
        With InitializeNetshWinHTTPShowData
            ' This is True here, as in the other menu builders, while the parameter-list builders
            ' set it to False.
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            Dim lclIndex As Integer = -1
            Dim outerNextSyntaxPosition As Integer

            globalNextSyntaxPosition_ += 1
            ' A counter of 4 on entry gives all three entries position 5 and leaves the counter at
            ' 5 on return.
            outerNextSyntaxPosition = globalNextSyntaxPosition_

            lclIndex += 1
            globalNextSyntaxPosition_ = outerNextSyntaxPosition
            ReDim Preserve .Item(lclIndex)
            With .Item(lclIndex)
                .DisplayName = "proxy"
                .FullName = "Display the WinHTTP proxy setting"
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
                .FullName = "Display the WinHTTP tracing parameters"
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

            ' Indexes 0 to 2 give Count 3. Each ReDim Preserve grows the array by one slot and
            ' keeps the earlier entries.
            .Count = lclIndex + 1
        End With
    End Function

End Module
