''' <summary>
''' Builds the item list for a sort command. It holds option switches, the required input file,
''' working-directory and output-file paths, and a help item. Each item comes from
''' InitializeMyCommandItem, with index and syntax position advancing together and the Item array
''' grown by ReDim Preserve. Syntax positions follow the shared globalNextSyntaxPosition_ counter,
''' which this function raises by one before numbering. Count is set from the last index once the
''' list is complete.
''' </summary>
Module Sort
    Public Function InitializeSortData() As MyCommandItemCollection
        Dim myItem As New MyCommandItem
        Dim myData As New MyCommandItemCollection
        myData.ExtractDataOfSelectedItemOnly = False
        myData.IsEndOfBranch = True
        myData.CurrentlySelectedItemIndex = -1
        Dim i As Integer = -1
        ' If the counter was 10 it becomes 11, and the nine items take positions 12 through 20;
        ' the counter itself is not moved past them.
        globalNextSyntaxPosition_ += 1 : Dim syntaxPosition As Integer = globalNextSyntaxPosition_

        'Dim's-----
        myItem = InitializeMyCommandItem()
        i += 1 : syntaxPosition += 1
        myItem.Index = i
        myItem.DisplayName = "Reverse the sort order"
        myItem.Switch = "/r"
        myItem.InputControlType = InputControlTypeEnum.CheckBox
        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = syntaxPosition
        ReDim Preserve myData.Item(i)
        myData.Item(i) = myItem

        myItem = InitializeMyCommandItem()
        i += 1 : syntaxPosition += 1
        myItem.Index = i
        myItem.DisplayName = "character number to begin each comparison"
        ' ConcatenateTextValueToPrevText is set on this item alone among the Sort entries.
        myItem.Switch = "/+"
        myItem.InputControlType = InputControlTypeEnum.TextBox
        myItem.AutoQuote = True
        myItem.ConcatenateTextValueToPrevText = True
        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = syntaxPosition
        ReDim Preserve myData.Item(i)
        myData.Item(i) = myItem

        myItem = InitializeMyCommandItem()
        i += 1 : syntaxPosition += 1
        myItem.Index = i
        myItem.DisplayName = "main memory limit for sort operation( kilobytes)"
        ' The /m, /l and /rec values are stored as free text with AutoQuote; nothing here checks
        ' them as numbers or locale names, so any range rules are left to the command.
        myItem.Switch = "/m"
        myItem.InputControlType = InputControlTypeEnum.TextBox
        myItem.AutoQuote = True
        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = syntaxPosition
        ReDim Preserve myData.Item(i)
        myData.Item(i) = myItem

        myItem = InitializeMyCommandItem()
        i += 1 : syntaxPosition += 1
        myItem.Index = i
        myItem.DisplayName = "Override default system locale"
        myItem.Switch = "/l"
        myItem.InputControlType = InputControlTypeEnum.TextBox
        myItem.AutoQuote = True
        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = syntaxPosition
        ReDim Preserve myData.Item(i)
        myData.Item(i) = myItem

        myItem = InitializeMyCommandItem()
        i += 1 : syntaxPosition += 1
        myItem.Index = i
        myItem.DisplayName = "maximum number of characters in a record"
        myItem.Switch = "/rec"
        myItem.InputControlType = InputControlTypeEnum.TextBox
        myItem.AutoQuote = True
        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = syntaxPosition
        ReDim Preserve myData.Item(i)
        myData.Item(i) = myItem

        myItem = InitializeMyCommandItem()
        i += 1 : syntaxPosition += 1
        myItem.Index = i
        myItem.DisplayName = "file to be sorted"
        ' The input file is the one required item and has no Switch; as the sixth entry it gets
        ' index 5 and the sixth syntax position, between /rec and /t.
        myItem.InputControlType = InputControlTypeEnum.TextBox
        myItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        myItem.IsRequired = True
        myItem.AutoQuote = True
        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = syntaxPosition
        ReDim Preserve myData.Item(i)
        myData.Item(i) = myItem

        myItem = InitializeMyCommandItem()
        i += 1 : syntaxPosition += 1
        myItem.Index = i
        myItem.DisplayName = "temporary working directory"
        myItem.Switch = "/t"
        myItem.InputControlType = InputControlTypeEnum.TextBox
        myItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        myItem.AutoQuote = True
        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = syntaxPosition
        ReDim Preserve myData.Item(i)
        myData.Item(i) = myItem

        myItem = InitializeMyCommandItem()
        i += 1 : syntaxPosition += 1
        myItem.Index = i
        myItem.DisplayName = "sorted output file"
        myItem.Switch = "/o"
        myItem.InputControlType = InputControlTypeEnum.TextBox
        ' /o uses a save dialog, while the input file above uses an open dialog.
        myItem.BrowseDialogType = BrowseDialogTypeStruct.FileSave
        myItem.AutoQuote = True
        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = syntaxPosition
        ReDim Preserve myData.Item(i)
        myData.Item(i) = myItem

        'HELP-----------------------
        Dim myHelpItem As New MyCommandItem
        ' Help takes index 8, the ninth entry, and the last syntax position.
        i += 1 : syntaxPosition += 1
        myHelpItem.Index = i
        myHelpItem.DisplayName = "Help"
        myHelpItem.Switch = "/?"
        myHelpItem.ExecuteOnDBLClick = True
        myHelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        myHelpItem.IsHelpItem = True
        myHelpItem.SyntaxPosition = syntaxPosition
        ReDim Preserve myData.Item(i)
        myData.Item(i) = myHelpItem


        ' Count = 8 + 1 = 9.
        myData.Count = i + 1
        Return myData
    End Function
End Module
