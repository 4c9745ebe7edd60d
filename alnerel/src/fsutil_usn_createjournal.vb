' Builds the end-of-branch argument list for creating a USN journal: maximum size, allocation
' delta, a volume or path, and Help. The array is sized once, and each entry is filled by building
' a new item and storing it at a literal index. Syntax positions are literals from 4 to 7,
' following the parent's 3 and independent of globalNextSyntaxPosition_.
Imports ComponentBusinessLogic
Module FSUtil_USN_CreateJournal
    Public Function InitializeFSUtilUSNCreateJournalData() As MyCommandItemCollection
        Dim myMyCommandItemCollection As New MyCommandItemCollection
        With myMyCommandItemCollection
            ' Count is set before the ReDim, and the two must agree. Item(3) gives the four slots
            ' 0 to 3 that Count 4 describes.
            .Count = 4
            ReDim .Item(3)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim myMyCommandItem As New MyCommandItem
            With myMyCommandItem
                .Index = 0
                .DisplayName = "Maximum Size"
                ' The switch ends in "=" and ConcatenateTextValueToPrevText is set. The same
                ' pairing is used on the Allocation Delta item, at position 5.
                .Switch = "m="
                .InputControlType = InputControlTypeEnum.TextBox
                .ConcatenateTextValueToPrevText = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 4
            End With
            .Item(0) = myMyCommandItem
            ' Each entry gets a new instance, so no field set on the previous item carries over
            ' into the next one.
            myMyCommandItem = New MyCommandItem
            With myMyCommandItem
                .Index = 1
                .DisplayName = "Allocation Delta"
                .Switch = "a="
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 5
            End With
            .Item(1) = myMyCommandItem
            myMyCommandItem = New MyCommandItem
            With myMyCommandItem
                .Index = 2
                .DisplayName = "Volume/Path Name"
                ' The volume or path has no Switch. It offers a folder browse dialog, and
                ' AutoQuote is set because paths can contain spaces.
                .BrowseDialogType = BrowseDialogTypeStruct.Folder
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 6
            End With
            .Item(2) = myMyCommandItem
            myMyCommandItem = New MyCommandItem
            With myMyCommandItem
                .Index = 3
                .DisplayName = "Help"
                .Switch = ""
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Help is the last entry at position 7. If an argument is inserted, Help and the
                ' positions after the new argument must be renumbered by hand.
                .SyntaxPosition = 7
            End With
            .Item(3) = myMyCommandItem
        End With
        Return myMyCommandItemCollection
    End Function
End Module
