''' <summary>
''' Builds the leaf option set for listing shadow copies: a for-volume filter, a shadow ID, a shadow
''' set ID and a help item. Each item is appended to the Item array in order, with Index 0 to 3 and
''' SyntaxPosition 4 to 7. Count becomes 4 at the end. The shadow ID and set ID items name each
''' other's switch in ExclusiveList. The volume filter stands apart from them, with no exclusive
''' list.
''' </summary>
Module VSSAdmin_List_Shadows

    Public Function InitializeVSSAdminListShadowsData() As MyCommandItemCollection
        Dim MyCommandCollectionOut As MyCommandItemCollection
        Dim MyCommand As MyCommandItem

        Dim LocalIndex As Integer = -1
        Dim LocalSyntaxPosition As Integer = 3

        With MyCommandCollectionOut
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            MyCommand = InitializeMyCommandItem()
            LocalIndex += 1
            LocalSyntaxPosition += 1
            MyCommand.Index = LocalIndex
            MyCommand.DisplayName = "For Volume"
            MyCommand.Switch = "/for="
            ' Only the volume filter gets a folder browser; the two ID boxes below are plain text
            ' boxes.
            MyCommand.BrowseDialogType = BrowseDialogTypeStruct.Folder
            MyCommand.InputControlType = InputControlTypeEnum.TextBox
            MyCommand.ConcatenateTextValueToPrevText = True
            MyCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyCommand.SyntaxPosition = LocalSyntaxPosition

            ReDim Preserve .Item(LocalIndex)
            .Item(LocalIndex) = MyCommand

            MyCommand = InitializeMyCommandItem()
            LocalIndex += 1
            LocalSyntaxPosition += 1
            MyCommand.Index = LocalIndex
            MyCommand.DisplayName = "Shadow ID"
            ' This pairs with the "/set=" item, whose ExclusiveList names "/shadow=" in turn. Both
            ' strings must track any change to either switch.
            MyCommand.ExclusiveList = "/set=-"
            MyCommand.Switch = "/shadow="
            MyCommand.InputControlType = InputControlTypeEnum.TextBox
            MyCommand.ConcatenateTextValueToPrevText = True
            MyCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyCommand.SyntaxPosition = LocalSyntaxPosition

            ReDim Preserve .Item(LocalIndex)
            .Item(LocalIndex) = MyCommand

            MyCommand = InitializeMyCommandItem()
            LocalIndex += 1
            LocalSyntaxPosition += 1
            MyCommand.Index = LocalIndex
            MyCommand.DisplayName = "Shadow Set ID"
            MyCommand.ExclusiveList = "/shadow=-"
            MyCommand.Switch = "/set="
            MyCommand.InputControlType = InputControlTypeEnum.TextBox
            MyCommand.ConcatenateTextValueToPrevText = True
            MyCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyCommand.SyntaxPosition = LocalSyntaxPosition

            ReDim Preserve .Item(LocalIndex)
            .Item(LocalIndex) = MyCommand

            ' Built with New instead of InitializeMyCommandItem, the help item only carries the
            ' fields assigned below.
            MyCommand = New MyCommandItem
            LocalIndex += 1
            LocalSyntaxPosition += 1
            MyCommand.Index = LocalIndex
            MyCommand.DisplayName = "Help"
            MyCommand.Switch = "/?"
            MyCommand.ExecuteOnDBLClick = True
            MyCommand.PermanentBgColor = globalHelpItemBackgroundColoR_
            MyCommand.IsHelpItem = True
            MyCommand.SyntaxPosition = LocalSyntaxPosition

            ReDim Preserve .Item(LocalIndex)
            .Item(LocalIndex) = MyCommand

            ' Four items leave LocalIndex at 3, so Count is 4.
            .Count = LocalIndex + 1
        End With

        Return MyCommandCollectionOut

    End Function
End Module
