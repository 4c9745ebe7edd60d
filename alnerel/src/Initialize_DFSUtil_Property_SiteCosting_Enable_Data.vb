''' <summary>
''' Builds the argument level for enabling site costing, with the same shape as the disable level: a
''' required DFS path box and a help item. Positions run on from the global syntax position held on
''' entry using a local counter. The value the site costing choice level raised is therefore left
''' for it to lower.
''' </summary>
Module Initialize_DFSUtil_Property_SiteCosting_Enable_Data
    Public Function InitializeDFSUtilPropertySiteCostingEnableData() As MyCommandItemCollection
        Dim MyCommadItemCollection As New MyCommandItemCollection
        With MyCommadItemCollection
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim MyCommandItem As New MyCommandItem
            Dim ItemIndex As Int32 = -1
            ' With 6 on entry, DFS Path takes 7 and Help takes 8.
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
            ' Grows the array by one slot, keeping earlier entries.
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = MyCommandItem

            'Help
            Dim HelpItem As New MyCommandItem
            ' The help item goes last so its position follows every input's.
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

            ' Zero-based index 1 means two items.
            .Count = ItemIndex + 1
        End With

        Return MyCommadItemCollection
    End Function
End Module
