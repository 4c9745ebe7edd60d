''' <summary>
''' Builds the option set for a shadow-copy creation command as a leaf collection: a required target
''' volume, typed in or browsed as a folder, an optional retry-minutes value, and a help item. Items
''' are appended to the Item array one at a time. ReDim Preserve grows the array by one slot each
''' time and keeps the earlier entries, so each item's Index equals its array slot. Index starts at
''' 0 and SyntaxPosition at 4, and Count is written once after the last append. The collection is
''' marked as the end of a branch, with no item selected.
''' </summary>
Module VSSAdmin_CreateShadow

    Public Function InitializeVSSAdminCreateShadowData() As MyCommandItemCollection
        Dim MyCommandCollectionOut As MyCommandItemCollection
        Dim MyCommand As MyCommandItem

        Dim LocalIndex As Integer = -1
        Dim LocalSyntaxPosition As Integer = 3

        With MyCommandCollectionOut
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            ' ADMIN_CREATE_SHADOW_FOR
            MyCommand = InitializeMyCommandItem()
            LocalIndex += 1
            LocalSyntaxPosition += 1
            MyCommand.Index = LocalIndex
            MyCommand.DisplayName = "For Volume"
            MyCommand.Switch = "/for="
            MyCommand.BrowseDialogType = BrowseDialogTypeStruct.Folder
            MyCommand.IsRequired = True
            MyCommand.InputControlType = InputControlTypeEnum.TextBox
            MyCommand.ConcatenateTextValueToPrevText = True
            MyCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyCommand.SyntaxPosition = LocalSyntaxPosition

            ReDim Preserve .Item(LocalIndex)
            .Item(LocalIndex) = MyCommand


            ' ADMIN_CREATE_SHADOW_AUTO_RETRY
            MyCommand = InitializeMyCommandItem()
            LocalIndex += 1
            LocalSyntaxPosition += 1
            MyCommand.Index = LocalIndex
            MyCommand.DisplayName = "Maximum Retry Minutes"
            MyCommand.Switch = "/autoretry="
            MyCommand.InputControlType = InputControlTypeEnum.TextBox
            MyCommand.ConcatenateTextValueToPrevText = True
            MyCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyCommand.SyntaxPosition = LocalSyntaxPosition

            ReDim Preserve .Item(LocalIndex)
            .Item(LocalIndex) = MyCommand


            ' ADMIN_CREATE_SHADOW_HELP_MENU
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

            ' Three items leave LocalIndex at 2, so Count is 3; this line must stay after the last
            ' append.
            .Count = LocalIndex + 1
        End With

        Return MyCommandCollectionOut
    End Function

End Module
