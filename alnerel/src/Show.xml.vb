''' <summary>
''' Builds the menu under the RPC filter show command: a help entry and a filter entry, both run on
''' double-click and sharing one syntax position from the global counter.
''' </summary>
Module RPC_Filter_Show

Function InitializeNetshRPCFilterShowData() As alnerel.MyCommandItemCollection
    
    With InitializeNetshRPCFilterShowData
        .ExtractDataOfSelectedItemOnly = True
        .CurrentlySelectedItemIndex = -1
        Dim lclIndex As Integer = -1
        Dim outerNextSyntaxPosition As Integer

        globalNextSyntaxPosition_ += 1
        ' The RPC filter menu calls this with the counter at that menu's position, 4, so both
        ' entries here get 5.
        outerNextSyntaxPosition = globalNextSyntaxPosition_

        lclIndex += 1
        globalNextSyntaxPosition_ = outerNextSyntaxPosition
        ReDim Preserve .Item(lclIndex)
        With .Item(lclIndex)
            .DisplayName = "Help"
            .SyntaxPosition = outerNextSyntaxPosition
            .Switch = "?"
            ' Help comes first in this menu, so it has index 0 and Filter has index 1.
            .Index = lclIndex
            .ExecuteOnDBLClick = True
        End With

        lclIndex += 1
        globalNextSyntaxPosition_ = outerNextSyntaxPosition
        ReDim Preserve .Item(lclIndex)
        With .Item(lclIndex)
            .DisplayName = "Filter"
            .FullName = "List the active RPC Firewall Filters"
            .SyntaxPosition = outerNextSyntaxPosition
            .Switch = "filter"
            .Index = lclIndex
            .ExecuteOnDBLClick = True
        End With

        .Count = lclIndex + 1
    End With
End Function

End Module
