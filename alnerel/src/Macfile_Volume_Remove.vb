''' <summary>
''' Builds the option list for the volume remove verb as one flat leaf collection. It holds the item
''' from InitializeMacfileServerSharedSwitchData, a required volume-name entry, and a Help entry. It
''' uses the same append pattern as the other leaf builders: ReDim Preserve per entry, itmindx as
''' slot and Index, and syntaxPos rising by one.
''' </summary>
Module MacFile_Volume_Remove
    Public Function InitializeMacFileVolumeRemoveData() As MyCommandItemCollection
        Dim myMacFileVolumeRemoveRoot As New MyCommandItemCollection
        With myMacFileVolumeRemoveRoot
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With
        Dim myMacFileVolumeRemoveItem As New MyCommandItem
        Dim itmindx As Integer = -1
        ' Starting at 3 puts the shared item at position 4, past the verb's position 3, then the
        ' name at 5 and Help at 6.
        Dim syntaxPos As Integer = 3
        'setting the shared switch as the first part of the syntax
        itmindx += 1
        syntaxPos += 1
        With myMacFileVolumeRemoveRoot
            ReDim Preserve .Item(itmindx)
            .Item(itmindx) = InitializeMacfileServerSharedSwitchData()
            .Item(itmindx).Index = itmindx
            .Item(itmindx).SyntaxPosition = syntaxPos
        End With
        myMacFileVolumeRemoveItem = InitializeMyCommandItem()
        itmindx += 1
        syntaxPos += 1
        With myMacFileVolumeRemoveItem
            .Index = itmindx
            .DisplayName = "Volume Name"
            .Switch = "/name:"
            ' The volume name is the only required entry and the only input entry apart from the
            ' shared item.
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        With myMacFileVolumeRemoveRoot
            ReDim Preserve .Item(itmindx)
            .Item(itmindx) = myMacFileVolumeRemoveItem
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
        With myMacFileVolumeRemoveRoot
            ReDim Preserve .Item(itmindx)
            .Item(itmindx) = myHelpItem
            ' Three slots (0 to 2) are filled, so Count becomes 3.
            .Count = itmindx + 1
        End With
        Return myMacFileVolumeRemoveRoot
    End Function
End Module
