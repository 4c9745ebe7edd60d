''' <summary>
''' Builds the arguments of quota query: a folder-browsable, auto-quoted and required volume or path
''' text box at SyntaxPosition 4, then Help at 5.
''' </summary>
Module FSUtil_Quota_Query
    Public Function InitializeFSUtilQuotaQueryData() As MyCommandItemCollection

        Dim oMyCommandItemCollection As New MyCommandItemCollection

        With oMyCommandItemCollection
            ' The ReDim bound is Count - 1, so Count 2 gives the two slots that the volume item
            ' and Help fill.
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


            ' Help uses an empty Switch and the help background colour, and takes position 5
            ' directly after the volume.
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
