' Builds the repair parameter list: one required "disk=" text box at position 4, auto-quoted and
' joined to the text before it. The single-slot array and Count 1 must stay matched.
Imports alnerel.CommandItemChoice
Friend Module Diskpart_RepairDisk
    Public Function InitializeDiskpartRepairDiskData() As MyCommandItemCollection
        Dim temp As New MyCommandItemCollection
        ReDim temp.Item(0)
        temp.Count = 1
        temp.IsEndOfBranch = True
        temp.ExtractDataOfSelectedItemOnly = False
        temp.CurrentlySelectedItemIndex = -1

        Dim i As Integer = 0
        temp.Item(i).Index = 0
        temp.Item(i).DisplayName = "Disk"
        temp.Item(i).Switch = "disk="
        temp.Item(i).ConcatenateTextValueToPrevText = True
        temp.Item(i).InputControlType = InputControlTypeEnum.TextBox
        temp.Item(i).AutoQuote = True
        temp.Item(i).IsRequired = True
        temp.Item(i).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        temp.Item(i).SyntaxPosition = 4

        Return temp
    End Function
End Module
