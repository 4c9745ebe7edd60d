' Builds the one-field list for the GPT attributes command: a required "attributes=" text box at
' position 4, joined to the previous text. The list is marked as the end of its branch.
Imports alnerel.CommandItemChoice
Friend Module Diskpart_GPTAttributes
    Public Function InitializeDiskpartGPTAttributesData() As MyCommandItemCollection
        Dim temp As New MyCommandItemCollection
        ReDim temp.Item(0)
        temp.Count = 1
        temp.IsEndOfBranch = True
        temp.ExtractDataOfSelectedItemOnly = False
        temp.CurrentlySelectedItemIndex = -1

        Dim i As Integer = 0
        temp.Item(i).Index = 0
        temp.Item(i).DisplayName = "Attributes"
        temp.Item(i).Switch = "attributes="
        temp.Item(i).ConcatenateTextValueToPrevText = True
        ' AutoQuote is left unset here, unlike the other text inputs in these files.
        temp.Item(i).InputControlType = InputControlTypeEnum.TextBox
        temp.Item(i).IsRequired = True
        temp.Item(i).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        temp.Item(i).SyntaxPosition = 4

        Return temp
    End Function
End Module
