''' <summary>
''' Builds the final argument level for setting a DFS security descriptor: a required DFS path box,
''' a required SDDL string box and a help item, all marked as the end of the branch. Each item takes
''' the next syntax position after the value globalNextSyntaxPosition_ holds on entry. The count is
''' kept in a local, so the global itself is left unchanged. Items are appended one by one by
''' growing the item array, and Count is derived from the last index.
''' </summary>
Module Initialize_DFSUtil_Property_Security_Descriptor_Set_Data
    Public Function InitializeDFSUtilPropertySecurityDescriptorSetData() As MyCommandItemCollection
        Dim MyCommadItemCollection As New MyCommandItemCollection
        With MyCommadItemCollection
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 matches no item index, so no item starts out selected.
            .CurrentlySelectedItemIndex = -1

            Dim MyCommandItem As New MyCommandItem
            Dim ItemIndex As Int32 = -1
            ' Entering with a global value of 5 gives DFS Path 6, SDDL String 7 and Help 8.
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
            ' ReDim Preserve grows the array to ItemIndex + 1 slots while keeping the items
            ' already stored.
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = MyCommandItem

            'Get SDDL String
            MyCommandItem = InitializeMyCommandItem()
            ItemIndex += 1
            SyntaxPosition += 1
            With MyCommandItem
                .Index = ItemIndex
                .DisplayName = "SDDL String"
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

            ' Indexes are zero-based, so the last index 2 means three items.
            .Count = ItemIndex + 1
        End With

        Return MyCommadItemCollection
    End Function
End Module
