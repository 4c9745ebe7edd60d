''' <summary>
''' Builds the menu under the RPC filter command: add, delete and show entries that each open a
''' nested builder, plus a help entry. All four share one syntax position. The counter is reset to
''' that position before each entry, so every nested builder starts from the same value however far
''' the previous one advanced it.
''' </summary>
Module RPC_Filter

Public Function InitializeNetshRPCFilterData() As alnerel.MyCommandItemCollection
 
    With InitializeNetshRPCFilterData
        .ExtractDataOfSelectedItemOnly = True
        .CurrentlySelectedItemIndex = -1
        Dim lclIndex As Integer = -1
        Dim outerNextSyntaxPosition As Integer

        globalNextSyntaxPosition_ += 1
        ' The RPC menu calls this with the counter at 3, so these entries get 4 and the delete and
        ' show menus get 5.
        outerNextSyntaxPosition = globalNextSyntaxPosition_

        lclIndex += 1
        globalNextSyntaxPosition_ = outerNextSyntaxPosition
        ReDim Preserve .Item(lclIndex)
        With .Item(lclIndex)
            .DisplayName = "Add"
            .FullName = "Add configuration Entry"
            .SyntaxPosition = outerNextSyntaxPosition
            .Switch = "add"
            .Index = lclIndex
            .SubCommandsCollection = Netsh_RPC_Filter_Add.InitializeNetshRPCFilterAddData()
        End With

        lclIndex += 1
        globalNextSyntaxPosition_ = outerNextSyntaxPosition
        ReDim Preserve .Item(lclIndex)
        With .Item(lclIndex)
            .DisplayName = "Delete"
            .FullName = "Delete configuration Entry"
            .SyntaxPosition = outerNextSyntaxPosition
            .Switch = "delete"
            .Index = lclIndex
            .SubCommandsCollection = RPC_Filter_Delete.InitializeNetshRPCFilterDeleteData()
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
        ' After the delete subtree returns, the counter sits above 4. This reset brings it back to
        ' 4 before show is built, so the show entries land on 5.
        globalNextSyntaxPosition_ = outerNextSyntaxPosition
        ReDim Preserve .Item(lclIndex)
        With .Item(lclIndex)
            .DisplayName = "Show"
            .FullName = "Show Configuration Information"
            .SyntaxPosition = outerNextSyntaxPosition
            .Switch = "show"
            .Index = lclIndex
            .SubCommandsCollection = RPC_Filter_Show.InitializeNetshRPCFilterShowData()
        End With

        .Count = lclIndex + 1
    End With

End Function

End Module
