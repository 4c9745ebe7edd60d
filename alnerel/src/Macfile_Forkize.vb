''' <summary>
''' Builds the option list for a fork-combining command as one flat leaf collection. The item from
''' InitializeMacfileServerSharedSwitchData comes first, then type, creator, data-fork path,
''' resource-fork path and target-file entries, and a Help entry last. Entries are appended one at a
''' time by ReDim Preserve, with itmindx giving both the array slot and Index, and syntaxPos giving
''' each entry a strictly rising position. Count is set only after the final append, so it matches
''' the filled slots.
''' </summary>
Module MacFile_Forkize
    Public Function InitializeMacFileForkizeData() As MyCommandItemCollection
        Dim myMacFileForkizeRoot As New MyCommandItemCollection
        With myMacFileForkizeRoot
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With
        Dim myMacFileForkizeItem As New MyCommandItem
        Dim itmindx As Integer = -1
        ' Each counter is incremented before use: slot 0 gets position 3, and the target file ends
        ' at slot 5 with position 8. Help comes last at slot 6, position 9.
        Dim syntaxPos As Integer = 2
        'setting the shared switch as the first part of the syntax
        itmindx += 1
        syntaxPos += 1
        With myMacFileForkizeRoot
            ReDim Preserve .Item(itmindx)
            .Item(itmindx) = InitializeMacfileServerSharedSwitchData()
            ' The returned item's own Index and SyntaxPosition are replaced, so that it matches
            ' slot 0 and position 3 of this collection.
            .Item(itmindx).Index = itmindx
            .Item(itmindx).SyntaxPosition = syntaxPos
        End With
        myMacFileForkizeItem = InitializeMyCommandItem()
        itmindx += 1
        syntaxPos += 1
        With myMacFileForkizeItem
            .Index = itmindx
            .DisplayName = "Type Name"
            .Switch = "/type:"
            .InputControlType = InputControlTypeEnum.TextBox
            ' The type name is auto-quoted, while the creator entry below leaves AutoQuote unset.
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        With myMacFileForkizeRoot
            ReDim Preserve .Item(itmindx)
            .Item(itmindx) = myMacFileForkizeItem
        End With
        myMacFileForkizeItem = InitializeMyCommandItem()
        itmindx += 1
        syntaxPos += 1
        With myMacFileForkizeItem
            .Index = itmindx
            .DisplayName = "Creator Name"
            .Switch = "/creator:"
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        With myMacFileForkizeRoot
            ReDim Preserve .Item(itmindx)
            .Item(itmindx) = myMacFileForkizeItem
        End With
        myMacFileForkizeItem = InitializeMyCommandItem()
        itmindx += 1
        syntaxPos += 1
        With myMacFileForkizeItem
            .Index = itmindx
            .DisplayName = "Data fork File Path"
            .Switch = "/datafork:"
            ' The data-fork, resource-fork and target-file entries all use a file-open browse
            ' dialog. Only the target file is marked required.
            .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        With myMacFileForkizeRoot
            ReDim Preserve .Item(itmindx)
            .Item(itmindx) = myMacFileForkizeItem
        End With
        myMacFileForkizeItem = InitializeMyCommandItem()
        itmindx += 1
        syntaxPos += 1
        With myMacFileForkizeItem
            .Index = itmindx
            .DisplayName = "Resource Fork File Path"
            .Switch = "/resourcefork:"
            .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        With myMacFileForkizeRoot
            ReDim Preserve .Item(itmindx)
            .Item(itmindx) = myMacFileForkizeItem
        End With
        myMacFileForkizeItem = InitializeMyCommandItem()
        itmindx += 1
        syntaxPos += 1
        With myMacFileForkizeItem
            .Index = itmindx
            .DisplayName = "Target File"
            .Switch = "/targetfile:"
            .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            ' This is the only entry in this collection with IsRequired set.
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        With myMacFileForkizeRoot
            ReDim Preserve .Item(itmindx)
            .Item(itmindx) = myMacFileForkizeItem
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
        With myMacFileForkizeRoot
            ReDim Preserve .Item(itmindx)
            .Item(itmindx) = myHelpItem
            ' itmindx is 6 after the Help append, so Count is 7, one per filled slot from 0 to 6.
            .Count = itmindx + 1
        End With
        Return myMacFileForkizeRoot
    End Function
End Module
