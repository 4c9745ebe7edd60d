''' <summary>
''' Builds the arguments of quota disable: one required volume or path text box, with a folder
''' browse dialog and AutoQuote, at SyntaxPosition 4, then Help at 5.
''' </summary>
Module FSUtil_Quota_Disable
    Public Function InitializeFSUtilQuotaDisableData() As MyCommandItemCollection

        Dim oMyCommandItemCollection As New MyCommandItemCollection

        With oMyCommandItemCollection
            ' Count 2 makes the ReDim bound 1, giving exactly the two slots filled below;
            ' IsEndOfBranch ends the tree here.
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

            ' Help follows directly at position 5, with an empty Switch and no IsRequired.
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
