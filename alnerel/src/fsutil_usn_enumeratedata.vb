' Builds the end-of-branch argument list for enumerating USN data: a file reference number, low
' and high USN bounds, a volume or path, and Help. All four arguments are required. They take
' literal syntax positions from 4 to 8 and literal indexes from 0 to 4 in a fixed-size array. Two
' item variables are used. The first is stored once, and the second is renewed for each later
' entry.
Imports ComponentBusinessLogic
Module FSUtil_USN_EnumerateData
    Public Function InitializeFSUtilUSNEnumerateDataData() As MyCommandItemCollection
        Dim myMyCommandItemCollection As New MyCommandItemCollection
        With myMyCommandItemCollection
            .Count = 5
            ' Item(4) gives the five slots 0 to 4, agreeing with the Count of 5 above. Both values
            ' need changing if an argument is added.
            ReDim .Item(4)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim myMyCommandItem As New MyCommandItem
            ' myMyCommandItem_2 is created here and filled for Low USN without a further New.
            ' Every entry after it gets a fresh New so that earlier settings do not carry over.
            Dim myMyCommandItem_2 As New MyCommandItem
            With myMyCommandItem
                .Index = 0
                ' This first argument has no Switch and no AutoQuote, so only the entered value is
                ' placed in the command, at position 4.
                .DisplayName = "File Reference Number"
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 4
            End With
            .Item(0) = myMyCommandItem
            With myMyCommandItem_2
                .Index = 1
                ' Low USN and High USN sit at positions 5 and 6, so the lower bound comes before
                ' the upper one.
                .DisplayName = "Low USN"
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 5
            End With
            .Item(1) = myMyCommandItem_2
            myMyCommandItem_2 = New MyCommandItem
            With myMyCommandItem_2
                .Index = 2
                .DisplayName = "High USN"
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 6
            End With
            .Item(2) = myMyCommandItem_2
            myMyCommandItem_2 = New MyCommandItem
            With myMyCommandItem_2
                .Index = 3
                .DisplayName = "Volume/Path Name"
                ' Only the volume or path has a folder browse dialog and AutoQuote, because it is
                ' the only argument that is a path.
                .BrowseDialogType = BrowseDialogTypeStruct.Folder
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
            .Item(3) = myMyCommandItem_2
            myMyCommandItem_2 = New MyCommandItem
            With myMyCommandItem_2
                .Index = 4
                .DisplayName = "Help"
                .Switch = ""
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Help is last at position 8. Positions run 4 to 8 and indexes run 0 to 4, so each
                ' position is its index plus 4.
                .SyntaxPosition = 8
            End With
            .Item(4) = myMyCommandItem_2
        End With
        Return myMyCommandItemCollection
    End Function
End Module
