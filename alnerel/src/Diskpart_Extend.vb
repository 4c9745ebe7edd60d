' Builds the extend parameter list: "size=" and "disk=" text inputs at positions 6 and 7, both
' joined to the preceding text and auto-quoted. It is an end-of-branch list with data taken from
' every item, not only a selected one. Neither field is marked required.
Imports alnerel.CommandItemChoice
Friend Module Diskpart_Extend
    Public Function InitializeDiskpartExtendData() As MyCommandItemCollection
        Dim temp As New MyCommandItemCollection
        ReDim temp.Item(1)
        temp.Count = 2
        temp.IsEndOfBranch = True
        temp.ExtractDataOfSelectedItemOnly = False
        temp.CurrentlySelectedItemIndex = -1

        ' Items are filled in place in slots made by the ReDim above, so each assignment to i must
        ' stay within bound 1.
        Dim i As Integer = 0
        temp.Item(i).Index = 0
        temp.Item(i).DisplayName = "Size"
        temp.Item(i).Switch = "size="
        temp.Item(i).ConcatenateTextValueToPrevText = True
        temp.Item(i).InputControlType = InputControlTypeEnum.TextBox
        temp.Item(i).AutoQuote = True
        temp.Item(i).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        temp.Item(i).SyntaxPosition = 6

        i = 1
        temp.Item(i).Index = 1
        temp.Item(i).DisplayName = "Disk"
        temp.Item(i).Switch = "disk="
        temp.Item(i).ConcatenateTextValueToPrevText = True
        temp.Item(i).InputControlType = InputControlTypeEnum.TextBox
        temp.Item(i).AutoQuote = True
        temp.Item(i).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        temp.Item(i).SyntaxPosition = 7

        Return temp
    End Function
End Module
