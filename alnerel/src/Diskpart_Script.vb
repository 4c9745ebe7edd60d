' Builds the options under "Run script file": a required script name with an open-file browser, an
' optional output file with a save-file browser, and a help entry, at positions 4 to 6. Unlike
' every switch ending in "=" in these files, "/s" and ">" leave ConcatenateTextValueToPrevText
' unset. All items feed data as an end-of-branch list.
Imports alnerel.CommandItemChoice
Friend Module Diskpart_Script
    Public Function InitializeDiskpartScriptData() As MyCommandItemCollection
        Dim temp As New MyCommandItemCollection
        ReDim temp.Item(2)
        temp.Count = 3
        temp.IsEndOfBranch = True
        temp.ExtractDataOfSelectedItemOnly = False
        temp.CurrentlySelectedItemIndex = -1

        Dim i As Integer = 0
        temp.Item(i).Index = 0
        temp.Item(i).DisplayName = "Script Name"
        temp.Item(i).Switch = "/s"
        temp.Item(i).BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        temp.Item(i).InputControlType = InputControlTypeEnum.TextBox
        temp.Item(i).AutoQuote = True
        temp.Item(i).IsRequired = True
        temp.Item(i).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        temp.Item(i).SyntaxPosition = 4

        i = 1
        temp.Item(i).Index = 1
        temp.Item(i).DisplayName = "Output To File"
        temp.Item(i).Switch = ">"
        temp.Item(i).InputControlType = InputControlTypeEnum.TextBox
        ' The output target uses a save dialog rather than an open dialog because it names a file
        ' to write.
        temp.Item(i).BrowseDialogType = BrowseDialogTypeStruct.FileSave
        temp.Item(i).AutoQuote = True
        temp.Item(i).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        temp.Item(i).SyntaxPosition = 5

        i = 2
        temp.Item(i).Index = 2
        temp.Item(i).DisplayName = "Help"
        temp.Item(i).Switch = "/?"
        temp.Item(i).ExecuteOnDBLClick = True
        ' The help entry swaps the group colour for the help background colour and is flagged
        ' IsHelpItem; unlike the other two, it has no input control.
        temp.Item(i).PermanentBgColor = globalHelpItemBackgroundColoR_
        temp.Item(i).IsHelpItem = True
        temp.Item(i).SyntaxPosition = 6

        Return temp
    End Function
End Module
