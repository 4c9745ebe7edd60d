''' <summary>
''' Builds the arguments of quota track: one required volume or path text box with a folder browse
''' dialog and AutoQuote at SyntaxPosition 4, and Help at 5.
''' </summary>
Module FSUtil_Quota_Track
    Public Function InitializeFSUtilQuotaTrackData() As MyCommandItemCollection

        Dim oMyCommandItemCollection As New MyCommandItemCollection

        With oMyCommandItemCollection
            ' Count is assigned first because the ReDim reads it; 2 gives slots 0 and 1.
            .Count = 2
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
                .AutoQuote = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 4
            End With
            .Item(0) = a_myCommandItem

            ' Help reuses the variable with a new MyCommandItem and is stored in slot 1, matching
            ' its Index.
            a_myCommandItem = New MyCommandItem
            With a_myCommandItem
                .Index = 1
                .DisplayName = "Help"
                .Switch = ""
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 5
            End With
            .Item(1) = a_myCommandItem

        End With

        Return oMyCommandItemCollection

    End Function
End Module
