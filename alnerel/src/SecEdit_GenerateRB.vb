''' <summary>
''' Builds the option list for the secedit Generate RB action: database, template and rollback file
''' (all required), then log file, quiet flag and help. The items are a terminal branch whose
''' options can all be used together, with Index 0 to 5 and SyntaxPosition 3 to 8 in array order.
''' The background colour splits them into three groups, plus the help colour.
''' </summary>
Module SecEdit_GenerateRB
    Public Function InitializeSecEditGenerateRBData() As MyCommandItemCollection
        Dim Result As New MyCommandItemCollection
        Result.Count = 6
        ' The array is sized from Count, so it has slots 0 to 5 for the six items below.
        ReDim Result.Item(Result.Count - 1)
        Result.ExtractDataOfSelectedItemOnly = False
        Result.IsEndOfBranch = True
        Result.CurrentlySelectedItemIndex = -1
        Dim newItem As MyCommandItem = Nothing
        newItem.Index = 0
        newItem.DisplayName = "DB File Name"
        newItem.Switch = "/db"
        newItem.InputControlType = InputControlTypeEnum.TextBox
        newItem.AutoQuote = True
        newItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        ' Both /db and /cfg are required for this action.
        newItem.IsRequired = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = 3
        Result.Item(0) = newItem
        ' The variable names do not follow the order: newItem3 holds Index 1, and newItem6 holds
        ' Index 2. Only Index, SyntaxPosition and the array slot fix an item's place.
        Dim newItem3 As MyCommandItem = Nothing
        newItem3.Index = 1
        newItem3.DisplayName = "Security Template File Name"
        newItem3.Switch = "/cfg"
        newItem3.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        newItem3.InputControlType = InputControlTypeEnum.TextBox
        newItem3.AutoQuote = True
        newItem3.IsRequired = True
        newItem3.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem3.SyntaxPosition = 4
        Result.Item(1) = newItem3
        Dim newItem6 As MyCommandItem = Nothing
        newItem6.Index = 2
        newItem6.DisplayName = "Roll Back File Name"
        newItem6.Switch = "/rbk"
        newItem6.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        ' The rollback path is the third required option. It uses FileOpen like the other input
        ' paths, while /log uses FileSave.
        newItem6.IsRequired = True
        newItem6.InputControlType = InputControlTypeEnum.TextBox
        newItem6.AutoQuote = True
        newItem6.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        newItem6.SyntaxPosition = 5
        Result.Item(2) = newItem6


        Dim newItem5 As MyCommandItem = Nothing
        newItem5.Index = 3
        newItem5.DisplayName = "Log File Name"
        newItem5.Switch = "/log"
        newItem5.BrowseDialogType = BrowseDialogTypeStruct.FileSave
        newItem5.InputControlType = InputControlTypeEnum.TextBox
        newItem5.AutoQuote = True
        ' Log and quiet share the group 3 colour, marking them as a third group after the
        ' db/template pair and the rollback file.
        newItem5.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        newItem5.SyntaxPosition = 6
        Result.Item(3) = newItem5
        Dim newItem4 As MyCommandItem = Nothing
        newItem4.Index = 4
        newItem4.DisplayName = "Quiet Mode"
        newItem4.Switch = "/quiet"
        newItem4.InputControlType = InputControlTypeEnum.CheckBox
        newItem4.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        newItem4.SyntaxPosition = 7
        Result.Item(4) = newItem4


        Dim newItem2 As MyCommandItem = Nothing
        newItem2.Index = 5
        newItem2.DisplayName = "Help"
        newItem2.Switch = "/?"
        newItem2.ExecuteOnDBLClick = True
        newItem2.PermanentBgColor = globalHelpItemBackgroundColoR_
        newItem2.IsHelpItem = True
        ' Help comes last at position 8, one past the quiet flag's 7.
        newItem2.SyntaxPosition = 8
        Result.Item(5) = newItem2
        Return Result
    End Function
End Module
