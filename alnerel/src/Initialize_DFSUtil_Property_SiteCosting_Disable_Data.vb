''' <summary>
''' Builds the argument level for disabling site costing: one required, auto-quoted root DFS path
''' box followed by a help item with the /? switch. Both take consecutive positions after the global
''' syntax position on entry, counted in a local copy so the global is not changed. The site costing
''' choice level raises that global before calling here, so with 6 on entry the path gets 7 and help
''' gets 8.
''' </summary>
Module Initialize_DFSUtil_Property_SiteCosting_Disable_Data
    Public Function InitializeDFSUtilPropertySiteCostingDisableData() As MyCommandItemCollection
        Dim MyCommadItemCollection As New MyCommandItemCollection
        With MyCommadItemCollection
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim MyCommandItem As New MyCommandItem
            Dim ItemIndex As Int32 = -1
            ' The global is only read here, never written, so the parent's later decrement
            ' restores the correct value.
            Dim SyntaxPosition As Int32 = globalNextSyntaxPosition_

            'Get Root DFS Path
            MyCommandItem = InitializeMyCommandItem()
            ItemIndex += 1
            SyntaxPosition += 1
            With MyCommandItem
                .Index = ItemIndex
                .DisplayName = "Root DFS Path"
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = SyntaxPosition
            End With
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

            ' Two items at indexes 0 and 1 give Count 2.
            .Count = ItemIndex + 1
        End With

        Return MyCommadItemCollection
    End Function
End Module
