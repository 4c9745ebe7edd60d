''' <summary>
''' Builds the top-level volume collection, holding three verb entries: add, remove and set. Each
''' verb's SubCommandsCollection is filled at once by calling the matching builder, so the whole
''' volume tree exists when this function returns. Unlike the leaf builders, this one sets
''' ExtractDataOfSelectedItemOnly to True and does not mark itself as a branch end.
''' </summary>
Module MacFile_Volume
    Public Function InitializeMacFileVolumeData() As MyCommandItemCollection
        Dim myMacFileVolumeRoot As New MyCommandItemCollection
        With myMacFileVolumeRoot
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
        End With
        Dim itmindx As Integer = -1
        ' syntaxPos is never incremented here, so all three verbs share position 3. Each
        ' subcollection starts its own entries at position 4.
        Dim syntaxPos As Integer = 3
        itmindx += 1
        With myMacFileVolumeRoot
            ReDim Preserve .Item(itmindx)
            .Item(itmindx).DisplayName = "Add"
            .Item(itmindx).SyntaxPosition = syntaxPos
            .Item(itmindx).Switch = "/add"
            .Item(itmindx).Index = itmindx
            ' The subcollection is built eagerly, during this call.
            .Item(itmindx).SubCommandsCollection = InitializeMacFileVolumeAddData()
        End With
        itmindx += 1
        With myMacFileVolumeRoot
            ReDim Preserve .Item(itmindx)
            .Item(itmindx).DisplayName = "Remove"
            .Item(itmindx).SyntaxPosition = syntaxPos
            .Item(itmindx).Switch = "/remove"
            .Item(itmindx).Index = itmindx
            .Item(itmindx).SubCommandsCollection = InitializeMacFileVolumeRemoveData()
        End With
        itmindx += 1
        With myMacFileVolumeRoot
            ReDim Preserve .Item(itmindx)
            .Item(itmindx).DisplayName = "Set"
            .Item(itmindx).SyntaxPosition = syntaxPos
            .Item(itmindx).Switch = "/set"
            .Item(itmindx).Index = itmindx
            .Item(itmindx).SubCommandsCollection = InitializeMacFileVolumeSetData()
            ' Count is set inside the last block: itmindx is 2, so Count becomes 3.
            .Count = itmindx + 1
        End With
        Return myMacFileVolumeRoot
    End Function

End Module
