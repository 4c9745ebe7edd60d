' Builds the option list for the disk manager diagnostic command: a verbose checkbox, an
' output-file text box with a file-open browse dialog and automatic quoting, and a help entry. The
' collection is marked as an end of branch, and all items' data is extracted rather than only the
' selected one's.
Imports alnerel.Declarations
Imports alnerel.Functions

Module DiskMngrDiag

    Public Function InitializeDiskMngrDiagData() As MyCommandItemCollection

        Dim mystruct As New MyCommandItemCollection
        Dim currentItem As New MyCommandItem
        Dim pos As Integer = -1
        ' Starts at 1 and is incremented before each item, so the three items take positions 2, 3
        ' and 4.
        Dim syntaxPosition As Integer = 1

        mystruct.ExtractDataOfSelectedItemOnly = False
        mystruct.IsEndOfBranch = True
        mystruct.CurrentlySelectedItemIndex = -1

        '---------------------------------------------------------------------------------------------------

        currentItem = InitializeMyCommandItem()
        pos += 1
        syntaxPosition += 1
        currentItem.Index = pos
        currentItem.DisplayName = "Verbose Output"
        currentItem.Switch = "-v"
        currentItem.InputControlType = InputControlTypeEnum.CheckBox
        currentItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currentItem.SyntaxPosition = syntaxPosition

        ReDim Preserve mystruct.Item(pos)
        mystruct.Item(pos) = currentItem

        '---------------------------------------------------------------------------------------------------

        currentItem = InitializeMyCommandItem()
        pos += 1
        syntaxPosition += 1
        currentItem.Index = pos
        currentItem.DisplayName = "Output File"
        currentItem.Switch = "||"
        currentItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        currentItem.InputControlType = InputControlTypeEnum.TextBox
        currentItem.AutoQuote = True
        currentItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currentItem.SyntaxPosition = syntaxPosition

        ReDim Preserve mystruct.Item(pos)
        mystruct.Item(pos) = currentItem

        ' The help entry is built with New rather than through InitializeMyCommandItem like the
        ' items above.
        Dim helpstruct As New MyCommandItem

        pos += 1
        syntaxPosition += 1
        helpstruct.Index = pos
        helpstruct.DisplayName = "Help"
        helpstruct.Switch = "-?"
        helpstruct.ExecuteOnDBLClick = True
        helpstruct.PermanentBgColor = globalHelpItemBackgroundColoR_
        helpstruct.IsHelpItem = True
        helpstruct.SyntaxPosition = syntaxPosition

        ReDim Preserve mystruct.Item(pos)
        mystruct.Item(pos) = helpstruct

        ' Three items were added, so pos ends at 2 and Count is 3.
        mystruct.Count = pos + 1
        InitializeDiskMngrDiagData = mystruct

    End Function

End Module
