''' <summary>
''' Builds the leaf option set for deleting shadow storage: a required "for" volume, an optional
''' "on" volume, a quiet checkbox and a help item. Each item is appended to the Item array in order,
''' with Index running 0 to 3 and SyntaxPosition 4 to 7. Count is set to 4 after the last append.
''' The collection is flagged as the end of a branch, with no selection, and takes data from all
''' items. Its builder is called from InitializeVSSAdminDeleteData for the "Shadow storage" branch.
''' </summary>
Module VSSAdmin_Delete_ShadowStorage

    Public Function InitializeVSSAdminDeleteShadowStorageData() As MyCommandItemCollection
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
            MyCommand.BrowseDialogType = BrowseDialogTypeStruct.Folder
            ' This is the only item in this set marked IsRequired.
            MyCommand.IsRequired = True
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
            MyCommand.Switch = "/on="
            MyCommand.BrowseDialogType = BrowseDialogTypeStruct.Folder
            ' Like "/for=", the "/on=" text box is flagged to join its text to the preceding text
            ' and offers a folder browser.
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
            MyCommand.DisplayName = "Quiet Mode"
            MyCommand.Switch = "/quiet"
            ' The quiet option is a checkbox without ConcatenateTextValueToPrevText, so it
            ' contributes its bare switch rather than switch plus typed value.
            MyCommand.InputControlType = InputControlTypeEnum.CheckBox
            MyCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyCommand.SyntaxPosition = LocalSyntaxPosition

            ReDim Preserve .Item(LocalIndex)
            .Item(LocalIndex) = MyCommand

            ' The help item is built with New, not InitializeMyCommandItem, so it only has the
            ' fields set below.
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

            ' Four items end at LocalIndex 3, so Count is 4.
            .Count = LocalIndex + 1
        End With

        Return MyCommandCollectionOut

    End Function

End Module
