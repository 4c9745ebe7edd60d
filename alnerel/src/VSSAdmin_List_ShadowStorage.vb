''' <summary>
''' Builds the leaf option set for listing shadow storage: a "for" volume, an "on" volume and a help
''' item. Each item is appended in order, with Index 0 to 2 and SyntaxPosition 4 to 6. Count becomes
''' 3 after the last append. The two volume items name each other in their ExclusiveList strings, so
''' the pair is linked in both directions. No item is marked IsRequired.
''' </summary>
Module VSSAdmin_List_ShadowStorage

    Public Function InitializeVSSAdminListShadowStorageData() As MyCommandItemCollection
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
            ' The "/for=" and "/on=" items list each other's switch with a trailing dash; renaming
            ' either switch means editing both strings.
            MyCommand.ExclusiveList = "/on=-"
            MyCommand.Switch = "/for="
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
            MyCommand.DisplayName = "On Volume"
            MyCommand.ExclusiveList = "/for=-"
            MyCommand.Switch = "/on="
            ' Unlike "/for=", this text box sets no BrowseDialogType, so it gets no folder browser
            ' unless InitializeMyCommandItem supplies one.
            MyCommand.InputControlType = InputControlTypeEnum.TextBox
            MyCommand.ConcatenateTextValueToPrevText = True
            MyCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyCommand.SyntaxPosition = LocalSyntaxPosition

            ReDim Preserve .Item(LocalIndex)
            .Item(LocalIndex) = MyCommand

            ' The help item comes from New, so none of InitializeMyCommandItem's settings apply to
            ' it.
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

            ' Three items end at LocalIndex 2, giving Count 3.
            .Count = LocalIndex + 1
        End With

        Return MyCommandCollectionOut

    End Function

End Module
