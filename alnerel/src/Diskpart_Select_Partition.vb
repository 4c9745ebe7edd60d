' Builds the one-field list used after choosing a partition to select: a required "partition="
' text box at position 4, auto-quoted and joined to the previous text. The list is the end of its
' branch.
Imports alnerel.CommandItemChoice
Module Diskpart_Select_Partition
    Public Function InitializeDiskpartSelectPartitionData() As MyCommandItemCollection
        Dim temp As New MyCommandItemCollection
        ReDim temp.Item(0)
        temp.Count = 1
        temp.IsEndOfBranch = True
        temp.ExtractDataOfSelectedItemOnly = False
        temp.CurrentlySelectedItemIndex = -1

        Dim i As Integer = 0
        temp.Item(i).Index = 0
        temp.Item(i).DisplayName = "Partition"
        temp.Item(i).Switch = "partition="
        temp.Item(i).ConcatenateTextValueToPrevText = True
        temp.Item(i).InputControlType = InputControlTypeEnum.TextBox
        temp.Item(i).AutoQuote = True
        temp.Item(i).IsRequired = True
        temp.Item(i).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        temp.Item(i).SyntaxPosition = 4

        Return temp
    End Function
End Module
