''' <summary>
''' Builds the option list for the secedit Import action: database and template (both required),
''' overwrite flag, areas, log file, quiet flag and help. All seven options can be used together,
''' and IsEndOfBranch ends the tree here. Array slot, Index and SyntaxPosition increase together,
''' from 0 to 6 and from 3 to 9. The background colour groups them as db/template, overwrite/areas
''' and log/quiet.
''' </summary>
Module SecEdit_Import
    Public Function InitializeSecEditImportData() As MyCommandItemCollection
        Dim Result As New MyCommandItemCollection
        ' Count of 7 sizes the array to slots 0 to 6. Each item below must use a distinct slot in
        ' that range, and its Index must equal the slot.
        Result.Count = 7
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
        ' Import requires /db, which Export leaves optional, and /cfg below is required as well.
        newItem.IsRequired = True
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = 3
        Result.Item(0) = newItem
        Dim newItem2 As MyCommandItem = Nothing
        newItem2.Index = 1
        newItem2.DisplayName = "Security Template File Name"
        newItem2.Switch = "/cfg"
        newItem2.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        newItem2.InputControlType = InputControlTypeEnum.TextBox
        newItem2.AutoQuote = True
        newItem2.IsRequired = True
        newItem2.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem2.SyntaxPosition = 4
        Result.Item(1) = newItem2
        Dim newItem3 As MyCommandItem = Nothing
        newItem3.Index = 2
        ' Overwrite is a CheckBox with no browse dialog or quoting, so it stands as a bare switch.
        newItem3.DisplayName = "Overwrite"
        newItem3.Switch = "/overwrite"
        newItem3.InputControlType = InputControlTypeEnum.CheckBox
        newItem3.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        newItem3.SyntaxPosition = 5
        Result.Item(2) = newItem3
        Dim newItem4 As MyCommandItem = Nothing
        newItem4.Index = 3
        newItem4.DisplayName = "Security Areas To Apply"
        ' The areas text box sets no AutoQuote, unlike the path fields around it.
        newItem4.Switch = "/areas"
        newItem4.InputControlType = InputControlTypeEnum.TextBox
        newItem4.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        newItem4.SyntaxPosition = 6
        Result.Item(3) = newItem4
        Dim newItem5 As MyCommandItem = Nothing
        newItem5.Index = 4
        newItem5.DisplayName = "Log File Name"
        newItem5.Switch = "/log"
        ' The log path is the only one here that uses FileSave; /db and /cfg use FileOpen.
        newItem5.BrowseDialogType = BrowseDialogTypeStruct.FileSave
        newItem5.InputControlType = InputControlTypeEnum.TextBox
        newItem5.AutoQuote = True
        newItem5.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        newItem5.SyntaxPosition = 7
        Result.Item(4) = newItem5
        Dim newItem6 As MyCommandItem = Nothing
        newItem6.Index = 5
        ' Quiet shares the group 3 colour with the log file, after overwrite and areas in group 2.
        newItem6.DisplayName = "Quiet Mode"
        newItem6.Switch = "/quiet"
        newItem6.InputControlType = InputControlTypeEnum.CheckBox
        newItem6.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        newItem6.SyntaxPosition = 8
        Result.Item(5) = newItem6
        Dim newItem7 As MyCommandItem = Nothing
        newItem7.Index = 6
        newItem7.DisplayName = "Help"
        newItem7.Switch = "/?"
        newItem7.ExecuteOnDBLClick = True
        newItem7.PermanentBgColor = globalHelpItemBackgroundColoR_
        newItem7.IsHelpItem = True
        ' Help takes position 9, the highest in this collection, so it comes after every other
        ' option.
        newItem7.SyntaxPosition = 9
        Result.Item(6) = newItem7
        Return Result
    End Function
End Module
