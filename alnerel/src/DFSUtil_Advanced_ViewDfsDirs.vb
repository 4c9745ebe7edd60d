' Builds the leaf option list for the /viewdfsdirs entry: a required Volume text box, Remove
' Reparse and Verbose check boxes, and a help entry. Unlike its sibling builders, it neither reads
' globalNextSyntaxPosition_ nor uses a shared switch item; all four items are made here and
' numbered from a fixed start. Items are appended one at a time by growing the Item array, and
' Count is set from the final index.
Imports alnerel.Functions
Module DFSUtil_Advanced_ViewDfsDirs
    Public Function InitializeDFSUtilAdvancedViewDfsDirsData() As MyCommandItemCollection

        ' allocate a new myCommandItemCollection structure
        Dim myDfsUtilAdvViewDfsDirsItmsColStr As New MyCommandItemCollection
        ' This is a leaf list: selection-only extraction is off, IsEndOfBranch is set, and -1
        ' leaves no entry selected.
        myDfsUtilAdvViewDfsDirsItmsColStr.ExtractDataOfSelectedItemOnly = False
        myDfsUtilAdvViewDfsDirsItmsColStr.IsEndOfBranch = True
        myDfsUtilAdvViewDfsDirsItmsColStr.CurrentlySelectedItemIndex = -1

        Dim myCommandItemStr As New MyCommandItem
        Dim nIndex As Integer = -1

        ' Positions start from the fixed value 1, not from globalNextSyntaxPosition_. This gives
        ' volume 2, remove reparse 3, verbose 4 and help 5, and these do not move with the nesting
        ' depth set by the parent.
        Dim localSyntaxPos As Integer = 1

        ' now we add the volume item
        myCommandItemStr = InitializeMyCommandItem()

        nIndex += 1
        localSyntaxPos += 1
        With myCommandItemStr
            .index = nIndex
            .DisplayName = "Volume"
            ' The switch text ends in a colon, and the item is marked to auto-quote and to
            ' concatenate its text to the previous text, the same combination the basic
            ' add-ft-root builder uses for its comment switch.
            .Switch = "/viewdfsdirs:"
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            ' Volume uses the group 2 background, which sets it apart from the two check boxes
            ' that use group 1.
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = localSyntaxPos

            ReDim Preserve myDfsUtilAdvViewDfsDirsItmsColStr.Item(nIndex)
            myDfsUtilAdvViewDfsDirsItmsColStr.Item(nIndex) = myCommandItemStr

        End With


        ' now we add the remove reparse check box

        myCommandItemStr = InitializeMyCommandItem()

        nIndex += 1
        localSyntaxPos += 1

        With myCommandItemStr
            .index = nIndex
            .DisplayName = "Remove Reparse"
            ' Remove Reparse is not marked as required, unlike Volume, and it sits at position 3,
            ' directly after Volume.
            .Switch = "/removereparse"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = localSyntaxPos

            ReDim Preserve myDfsUtilAdvViewDfsDirsItmsColStr.Item(nIndex)
            myDfsUtilAdvViewDfsDirsItmsColStr.Item(nIndex) = myCommandItemStr

        End With

        ' ============================================================================
        ' now we add another check box control
        myCommandItemStr = InitializeMyCommandItem()

        nIndex += 1
        localSyntaxPos += 1
        With myCommandItemStr
            .index = nIndex
            .DisplayName = "Verbose"
            .Switch = "/verbose"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = localSyntaxPos

            ReDim Preserve myDfsUtilAdvViewDfsDirsItmsColStr.Item(nIndex)
            myDfsUtilAdvViewDfsDirsItmsColStr.Item(nIndex) = myCommandItemStr

        End With

        ' ==============================================================
        ' quick check help section
        ' ==============================================================

        Dim myCommandItemHelpStr As New MyCommandItem

        nIndex += 1
        localSyntaxPos += 1
        ' Help is placed at the last position and starts from a plain New item instead of
        ' InitializeMyCommandItem, so it does not receive that function's defaults.
        With myCommandItemHelpStr
            .index = nIndex
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = localSyntaxPos

            ReDim Preserve myDfsUtilAdvViewDfsDirsItmsColStr.Item(nIndex)
            myDfsUtilAdvViewDfsDirsItmsColStr.Item(nIndex) = myCommandItemHelpStr
        End With

        ' Four items leave nIndex at 3, so Count is 4.
        myDfsUtilAdvViewDfsDirsItmsColStr.Count = (nIndex + 1)

        Return myDfsUtilAdvViewDfsDirsItmsColStr

    End Function
End Module
