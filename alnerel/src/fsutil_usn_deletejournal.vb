' Builds the end-of-branch argument list for deleting a USN journal: a required flag chosen from a
' combo box, a volume or path, and Help. The combo's two entries are written straight into its own
' array rather than through SetComboBoxData. Positions are literals from 4 to 6, continuing from
' the parent's 3.
Imports ComponentBusinessLogic
Module FSUtil_USN_DeleteJournal
    Public Function InitializeFSUtilUSNDeleteJournalData() As MyCommandItemCollection
        Dim myMyCommandItemCollection As New MyCommandItemCollection
        With myMyCommandItemCollection
            .Count = 3
            ' Item(2) gives three slots, matching the Count of 3 set just above.
            ReDim .Item(2)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim myMyCommandItem As New MyCommandItem
            With myMyCommandItem
                .Index = 0
                .DisplayName = "Flag"
                .InputControlType = InputControlTypeEnum.ComboBox
                ' The combo count and its array bound move together. Count 2 pairs with ReDim
                ' Item(1), which gives slots 0 and 1.
                .ComboBoxItems.Count = 2
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Item(0).DisplayName = "Delete"
                ' These combo entries carry their full switch text with the slash included. The
                ' combo item itself is given no Switch of its own.
                .ComboBoxItems.Item(0).Switch = "/d"
                .ComboBoxItems.Item(1).DisplayName = "Notify"
                .ComboBoxItems.Item(1).Switch = "/n"
                ' Because the flag is required, one of Delete or Notify has to be chosen.
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 4
            End With
            .Item(0) = myMyCommandItem
            myMyCommandItem = New MyCommandItem
            With myMyCommandItem
                .Index = 1
                .DisplayName = "Volume/Path Name"
                ' The volume or path is a folder-browse text box. It is quoted automatically and
                ' goes at position 5, after the flag.
                .BrowseDialogType = BrowseDialogTypeStruct.Folder
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 5
            End With
            .Item(1) = myMyCommandItem
            myMyCommandItem = New MyCommandItem
            With myMyCommandItem
                .Index = 2
                .DisplayName = "Help"
                .Switch = ""
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Help sits at position 6, directly after the two arguments.
                .SyntaxPosition = 6
            End With
            .Item(2) = myMyCommandItem
        End With
        Return myMyCommandItemCollection
    End Function
End Module
