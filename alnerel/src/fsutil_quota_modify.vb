''' <summary>
''' Builds the arguments of quota modify: four required text boxes at SyntaxPositions 4 to 7 (a
''' volume or path, a warning threshold, a limit and a user), then Help at 8. Each item is a new
''' MyCommandItem stored at the slot matching its Index. As on the other quota leaves, IsEndOfBranch
''' is set and data is extracted for all items.
''' </summary>
Module FSUtil_Quota_Modify
    Public Function InitializeFSUtilQuotaModifyData() As MyCommandItemCollection

        Dim oMyCommandItemCollection As New MyCommandItemCollection

        With oMyCommandItemCollection
            ' Count 5 gives ReDim .Item(4), slots 0 to 4; adding an argument means raising Count
            ' and moving Help's Index and position up.
            .Count = 5
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim a_myCommandItem As New MyCommandItem
            With a_myCommandItem
                .Index = 0
                .DisplayName = "Volume/Path Name"
                .BrowseDialogType = BrowseDialogTypeStruct.Folder
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 4
            End With
            .Item(0) = a_myCommandItem

            a_myCommandItem = New MyCommandItem
            With a_myCommandItem
                .Index = 1
                ' Threshold and Limit are plain text boxes with no AutoQuote or browse dialog,
                ' unlike the volume item before them.
                .DisplayName = "Warning Threshold"
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 5
            End With
            .Item(1) = a_myCommandItem

            a_myCommandItem = New MyCommandItem
            With a_myCommandItem
                .Index = 2
                .DisplayName = "Limit"
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 6
            End With
            .Item(2) = a_myCommandItem


            a_myCommandItem = New MyCommandItem
            With a_myCommandItem
                .Index = 3
                .DisplayName = "User"
                ' User is the only item with the Users browse dialog; it is required but not
                ' auto-quoted.
                .BrowseDialogType = BrowseDialogTypeStruct.Users
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
            .Item(3) = a_myCommandItem

            a_myCommandItem = New MyCommandItem
            With a_myCommandItem
                .Index = 4
                ' Help closes the list at position 8, one past the User argument.
                .DisplayName = "Help"
                .Switch = ""
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 8
            End With
            .Item(4) = a_myCommandItem

        End With

        Return oMyCommandItemCollection

    End Function
End Module
