' Builds the remove parameter list: a drive letter, a mount point, an "all" check box and a
' "dismount" check box at positions 4 to 7. The first three name one another in ExclusiveList,
' with each other switch followed by a hyphen. Dismount names none, so nothing here excludes it.
' No item is marked required.
Imports alnerel.CommandItemChoice
Friend Module Diskpart_Remove
    Public Function InitializeDiskpartRemoveData() As MyCommandItemCollection
        Dim temp As New MyCommandItemCollection
        ReDim temp.Item(3)
        temp.Count = 4
        temp.IsEndOfBranch = True
        temp.ExtractDataOfSelectedItemOnly = False
        temp.CurrentlySelectedItemIndex = -1

        Dim i As Integer = 0
        temp.Item(i).Index = 0
        temp.Item(i).DisplayName = "Drive Letter"
        temp.Item(i).Switch = "letter="
        temp.Item(i).ConcatenateTextValueToPrevText = True
        ' Names mount= and all, the two switches this input excludes.
        temp.Item(i).ExclusiveList = "mount=-all-"
        temp.Item(i).InputControlType = InputControlTypeEnum.TextBox
        temp.Item(i).AutoQuote = True
        temp.Item(i).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        temp.Item(i).SyntaxPosition = 4

        i = 1
        temp.Item(i).Index = 1
        temp.Item(i).DisplayName = "Mount Point"
        temp.Item(i).Switch = "mount="
        temp.Item(i).ExclusiveList = "letter=-all-"
        temp.Item(i).ConcatenateTextValueToPrevText = True
        ' Mount points get a folder browser in addition to typed input.
        temp.Item(i).BrowseDialogType = BrowseDialogTypeStruct.Folder
        temp.Item(i).InputControlType = InputControlTypeEnum.TextBox
        temp.Item(i).AutoQuote = True
        temp.Item(i).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        temp.Item(i).SyntaxPosition = 5

        i = 2
        temp.Item(i).Index = 2
        temp.Item(i).DisplayName = "All"
        temp.Item(i).Switch = "all"
        ' A check box with no value, so it sets neither AutoQuote nor concatenation; it excludes
        ' both text inputs.
        temp.Item(i).ExclusiveList = "letter=-mount=-"
        temp.Item(i).InputControlType = InputControlTypeEnum.CheckBox
        temp.Item(i).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        temp.Item(i).SyntaxPosition = 6

        i = 3
        temp.Item(i).Index = 3
        temp.Item(i).DisplayName = "Dismount"
        temp.Item(i).Switch = "dismount"
        temp.Item(i).InputControlType = InputControlTypeEnum.CheckBox
        temp.Item(i).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        temp.Item(i).SyntaxPosition = 7

        Return temp
    End Function
End Module
