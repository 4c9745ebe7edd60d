''' <summary>
''' Builds the argument list for the object ID set entry: five required text boxes at
''' SyntaxPositions 4 to 8, then a Help item at 9. Each item is a fresh MyCommandItem filled in a
''' With block and stored at the slot equal to its Index. The collection is marked IsEndOfBranch
''' because no item here carries further subcommands.
''' </summary>
Module FSUtil_ObjectID_Set
    Public Function InitializeFSUtilObjectIDSetData() As MyCommandItemCollection

        Dim oMyCommandItemCollection As New MyCommandItemCollection

        With oMyCommandItemCollection
            ' Count is set before the ReDim because the bound comes from it: Count 6 gives ReDim
            ' .Item(5), slots 0 to 5, one per item below.
            .Count = 6
            ReDim .Item(.Count - 1)
            ' False here, unlike the True of the level above, so data is kept for all six items
            ' rather than for the selected one only.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            ' Positions 4 to 8 continue after the subcommand's position 3; inserting an argument
            ' between them means shifting every later position and Index.
            Dim a_myCommandItem As New MyCommandItem
            With a_myCommandItem
                .Index = 0
                .DisplayName = "Object ID"
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 4
            End With
            .Item(0) = a_myCommandItem

            a_myCommandItem = New MyCommandItem
            With a_myCommandItem
                .Index = 1
                .DisplayName = "Birth Volume ID"
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 5
            End With
            .Item(1) = a_myCommandItem

            a_myCommandItem = New MyCommandItem
            With a_myCommandItem
                .Index = 2
                .DisplayName = "Birth Object ID"
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 6
            End With
            .Item(2) = a_myCommandItem

            a_myCommandItem = New MyCommandItem
            With a_myCommandItem
                .Index = 3
                .DisplayName = "Domain ID"
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
            .Item(3) = a_myCommandItem

            a_myCommandItem = New MyCommandItem
            With a_myCommandItem
                .Index = 4
                .DisplayName = "File Name"
                ' File name is the only item here with a browse dialog and AutoQuote; the four ID
                ' items are plain text boxes.
                .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8
            End With
            .Item(4) = a_myCommandItem

            ' Help has an empty Switch, no IsRequired and its own background colour, fires on
            ' double click, and takes the last position, 9.
            a_myCommandItem = New MyCommandItem
            With a_myCommandItem
                .Index = 5
                .DisplayName = "Help"
                .Switch = ""
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 9
            End With
            .Item(5) = a_myCommandItem

        End With

        Return oMyCommandItemCollection

    End Function
End Module
