''' <summary>
''' Builds the parameter list for setting the WinHTTP proxy: a required proxy server text box, an
''' optional bypass list text box and a trailing help item. Unlike the menu builders, each item here
''' takes the next position in turn, counted in a local copy. The global counter therefore advances
''' only once for the whole list.
''' </summary>
Module WinHTTP_Set_Proxy

Public Function InitializeNetshWinHTTPSetProxyData() As alnerel.MyCommandItemCollection
    With InitializeNetshWinHTTPSetProxyData
        .ExtractDataOfSelectedItemOnly = False
        ' These flags match the other parameter-list builders. The menu builders instead set
        ' ExtractDataOfSelectedItemOnly to True and leave IsEndOfBranch unset.
        .IsEndOfBranch = True
        .CurrentlySelectedItemIndex = -1

        Dim CurrentCommandItem As MyCommandItem
        Dim lclIndex As Integer = -1
        Dim outerNextSyntaxPosition As Integer

        globalNextSyntaxPosition_ += 1
        outerNextSyntaxPosition = globalNextSyntaxPosition_

        CurrentCommandItem = InitializeMyCommandItem()
        lclIndex += 1
        ' With the counter at 3 on entry, outer becomes 4 and the items get 5, 6 and 7. The global
        ' counter stays at 4.
        outerNextSyntaxPosition += 1
        With CurrentCommandItem
            .Index = lclIndex
            .DisplayName = "proxy server"
            .Switch = "proxy-server="
            .InputControlType = InputControlTypeEnum.TextBox
            ' Only the server is marked required. The bypass list below leaves IsRequired unset.
            .IsRequired = True
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = outerNextSyntaxPosition
        End With
        ReDim Preserve .Item(lclIndex)
        .Item(lclIndex) = CurrentCommandItem

        CurrentCommandItem = InitializeMyCommandItem()
        lclIndex += 1
        outerNextSyntaxPosition += 1
        With CurrentCommandItem
            .Index = lclIndex
            .DisplayName = "bypass list"
            .Switch = "bypass-list="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = outerNextSyntaxPosition
        End With
        ReDim Preserve .Item(lclIndex)
        .Item(lclIndex) = CurrentCommandItem

        '////////////////////////////////
        'DONOT REMOVE
        Dim LastItem As New MyCommandItem

        lclIndex += 1
        outerNextSyntaxPosition += 1
        With LastItem
            .Index = lclIndex
            .DisplayName = "Help"
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = outerNextSyntaxPosition
        End With
        ReDim Preserve .Item(lclIndex)
        ' The help item stays last. A new parameter belongs above it, so help still takes the next
        ' position and Count still covers it.
        .Item(lclIndex) = LastItem
        '////////////////////////////////

        .Count = lclIndex + 1
    End With
End Function

End Module
