Imports alnerel.CommandItemChoice
Module Diskpart_Select_Volume
    ''' <summary>
    ''' Field for select volume. It offers a folder browser as well as typed text, and is required.
    ''' </summary>
    Public Function InitializeDiskpartSelectVolumeData() As MyCommandItemCollection
        Dim temp As New MyCommandItemCollection
        ' Count is kept equal to the slot count by hand, so bound 0 and Count 1 must change
        ' together if a field is added.
        ReDim temp.Item(0)
        temp.Count = 1
        temp.IsEndOfBranch = True
        temp.ExtractDataOfSelectedItemOnly = False
        ' -1 lies outside the only index, 0, so no field starts out selected.
        temp.CurrentlySelectedItemIndex = -1

        Dim i As Integer = 0
        temp.Item(i).Index = 0
        temp.Item(i).DisplayName = "Volume"
        temp.Item(i).Switch = "volume="
        ' The typed or browsed value is appended straight after volume=, as in volume=3.
        temp.Item(i).ConcatenateTextValueToPrevText = True
        temp.Item(i).BrowseDialogType = BrowseDialogTypeStruct.Folder
        temp.Item(i).InputControlType = InputControlTypeEnum.TextBox
        temp.Item(i).AutoQuote = True
        temp.Item(i).IsRequired = True
        temp.Item(i).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Position 4 matches the disk and partition select fields.
        temp.Item(i).SyntaxPosition = 4

        Return temp
    End Function
End Module
