''' <summary>
''' Builds the option list for a directory command and returns it as one flat leaf collection. The
''' item from InitializeMacfileServerSharedSwitchData comes first, then entries for path, owner,
''' group and permissions, and a Help entry last. Each entry is appended by growing the Item array
''' by one slot. The running counter itmindx supplies both the array slot and the item's Index, and
''' syntaxPos supplies an ordering number that rises by one per entry. Count is written only once,
''' after the final append.
''' </summary>
Module MacFile_Directory
    Public Function InitializeMacFileDirectoryData() As MyCommandItemCollection
        Dim myMacFileDirectoryRoot As New MyCommandItemCollection
        With myMacFileDirectoryRoot
            ' The collection is flagged as the end of a branch with nothing selected yet (-1). Its
            ' items carry no subcollections, unlike the items of the Volume collection.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With
        Dim myMacFileDirectoryItem As New MyCommandItem
        ' Both counters are incremented before use, so the first entry lands in slot 0 with
        ' position 3, and Help ends in slot 5 with position 8.
        Dim itmindx As Integer = -1
        Dim syntaxPos As Integer = 2
        'setting the shared switch as the first part of the syntax
        itmindx += 1
        syntaxPos += 1
        With myMacFileDirectoryRoot
            ' ReDim Preserve keeps the entries already stored and raises the upper bound to
            ' itmindx, so the array grows by exactly one element per append.
            ReDim Preserve .Item(itmindx)
            .Item(itmindx) = InitializeMacfileServerSharedSwitchData()
            ' Index and SyntaxPosition are overwritten after assignment, so the shared item fits
            ' this collection's numbering whatever values it came back with.
            .Item(itmindx).Index = itmindx
            .Item(itmindx).SyntaxPosition = syntaxPos
        End With
        myMacFileDirectoryItem = InitializeMyCommandItem()
        itmindx += 1
        syntaxPos += 1
        With myMacFileDirectoryItem
            .Index = itmindx
            .DisplayName = "Directory Path"
            .Switch = "/path:"
            .BrowseDialogType = BrowseDialogTypeStruct.Folder
            ' This is the only entry here marked IsRequired, and the only one given a browse
            ' dialog (a folder picker).
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        With myMacFileDirectoryRoot
            ReDim Preserve .Item(itmindx)
            .Item(itmindx) = myMacFileDirectoryItem
        End With
        myMacFileDirectoryItem = InitializeMyCommandItem()
        itmindx += 1
        syntaxPos += 1
        With myMacFileDirectoryItem
            .Index = itmindx
            .DisplayName = "Owner Name"
            .Switch = "/owner:"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        With myMacFileDirectoryRoot
            ReDim Preserve .Item(itmindx)
            .Item(itmindx) = myMacFileDirectoryItem
        End With
        myMacFileDirectoryItem = InitializeMyCommandItem()
        itmindx += 1
        syntaxPos += 1
        With myMacFileDirectoryItem
            .Index = itmindx
            .DisplayName = "Group Name"
            .Switch = "/group:"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        With myMacFileDirectoryRoot
            ReDim Preserve .Item(itmindx)
            .Item(itmindx) = myMacFileDirectoryItem
        End With
        myMacFileDirectoryItem = InitializeMyCommandItem()
        itmindx += 1
        syntaxPos += 1
        With myMacFileDirectoryItem
            .Index = itmindx
            .DisplayName = "Permissions"
            .Switch = "/permissions:"
            .InputControlType = InputControlTypeEnum.TextBox
            ' Unlike the owner and group entries, permissions does not set AutoQuote.
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        With myMacFileDirectoryRoot
            ReDim Preserve .Item(itmindx)
            .Item(itmindx) = myMacFileDirectoryItem
        End With
        ' insert Help here
        Dim myHelpItem As New MyCommandItem
        itmindx += 1
        syntaxPos += 1
        With myHelpItem
            .Index = itmindx
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = syntaxPos
        End With
        With myMacFileDirectoryRoot
            ReDim Preserve .Item(itmindx)
            .Item(itmindx) = myHelpItem
            ' itmindx holds the last zero-based slot (5), so Count becomes 6. Any entry appended
            ' after Help would need this assignment moved after it.
            .Count = itmindx + 1
        End With
        Return myMacFileDirectoryRoot
    End Function
End Module
