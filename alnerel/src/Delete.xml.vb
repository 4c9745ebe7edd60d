''' <summary>
''' Builds the choice list for the RPC filter delete step: a rule entry, a help entry and a filter
''' entry whose nested list comes from RPC_Filter_Delete_Filter. All three share one syntax
''' position, taken from the global counter.
''' </summary>
Module RPC_Filter_Delete

Function InitializeNetshRPCFilterDeleteData() As alnerel.MyCommandItemCollection
   
    With InitializeNetshRPCFilterDeleteData
        .ExtractDataOfSelectedItemOnly = True
        .CurrentlySelectedItemIndex = -1
        Dim lclIndex As Integer = -1
        Dim outerNextSyntaxPosition As Integer

        ' Claims this level's position. A counter of 4 on entry gives every item here position 5.
        globalNextSyntaxPosition_ += 1
        outerNextSyntaxPosition = globalNextSyntaxPosition_

        lclIndex += 1
        globalNextSyntaxPosition_ = outerNextSyntaxPosition
        ReDim Preserve .Item(lclIndex)
        With .Item(lclIndex)
            .DisplayName = "Rule"
            .FullName = "current RPC Firewall Filter rule"
            .SyntaxPosition = outerNextSyntaxPosition
            .Switch = "rule"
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

        lclIndex += 1
        globalNextSyntaxPosition_ = outerNextSyntaxPosition
        ReDim Preserve .Item(lclIndex)
        With .Item(lclIndex)
            .DisplayName = "Filter"
            .FullName = "RPC Firewall Filter"
            .SyntaxPosition = outerNextSyntaxPosition
            .Switch = "filter"
            .Index = lclIndex
            ' The nested builder runs after the counter was reset to this level's position, so its
            ' level starts one higher.
            .SubCommandsCollection = RPC_Filter_Delete_Filter.InitializeNetshRPCFilterDeleteFilterData()
        End With

        ' Indexes run from 0 to 2, so Count is 3.
        .Count = lclIndex + 1
    End With

End Function

End Module
