''' <summary>
''' Builds the argument level behind View State for site costing: a required, auto-quoted DFS path
''' box and a help item, flagged as the end of the branch. A local counter starting at the global
''' syntax position numbers the two items consecutively. This leaves the global for the site costing
''' choice level to restore.
''' </summary>
Module Initialize_DFSUtil_Property_Site_Costing_View_Data

    Public Function InitializeDFSUtilPropertySiteCostingViewData() As MyCommandItemCollection
        Dim MyCommadItemCollection As New MyCommandItemCollection
        With MyCommadItemCollection
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim MyCommandItem As New MyCommandItem
            Dim ItemIndex As Int32 = -1
            ' Entering at 6 yields DFS Path 7 and Help 8; the global stays 6.
            Dim SyntaxPosition As Int32 = globalNextSyntaxPosition_

            'Get DFS Path
            MyCommandItem = InitializeMyCommandItem()
            ItemIndex += 1
            SyntaxPosition += 1
            With MyCommandItem
                .Index = ItemIndex
                .DisplayName = "DFS Path"
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
            ' ReDim Preserve works on the empty array too, giving one slot for the first item.
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = MyCommandItem

            'Help
            Dim HelpItem As New MyCommandItem
            With HelpItem
                ItemIndex += 1
                SyntaxPosition += 1
                .Index = ItemIndex
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = SyntaxPosition
            End With
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = HelpItem

            ' Count must match the array length, here 2.
            .Count = ItemIndex + 1
        End With

        Return MyCommadItemCollection
    End Function
End Module
