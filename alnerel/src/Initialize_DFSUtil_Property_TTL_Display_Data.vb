''' <summary>
''' Builds the argument level behind the TTL Display choice: a required, auto-quoted DFS path and a
''' help item marked with IsHelpItem and the /? switch. Positions continue from the global syntax
''' position on entry through a local counter. The TTL choice level that raised the global can
''' therefore lower it again afterwards.
''' </summary>
Module Initialize_DFSUtil_Property_TTL_Display_Data
    Public Function InitializeDFSUtilPropertyTTLDisplayData() As MyCommandItemCollection
        Dim MyCommadItemCollection As New MyCommandItemCollection
        With MyCommadItemCollection
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim MyCommandItem As New MyCommandItem
            Dim ItemIndex As Int32 = -1
            ' If the TTL choice level raised the global to 6, DFS Path gets 7 and Help 8.
            Dim SyntaxPosition As Int32 = globalNextSyntaxPosition_

            'Get Namespace/Link path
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
            ' Grows the empty array to one slot; Preserve keeps earlier entries on the second
            ' growth.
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

            .Count = ItemIndex + 1
        End With

        Return MyCommadItemCollection
    End Function
End Module
