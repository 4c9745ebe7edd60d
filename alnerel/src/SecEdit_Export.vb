''' <summary>
''' Builds the option list for the secedit Export action: database, merged-policy flag, template,
''' areas, log file and help. All options may contribute at once (ExtractDataOfSelectedItemOnly is
''' False), and IsEndOfBranch marks this as the last level of the tree. Items fill the array in
''' order with Index 0 to 5 and SyntaxPosition 3 to 8, continuing after the action's position 2.
''' </summary>
Module SecEdit_Export
    Public Function InitializeSecEditExportData() As MyCommandItemCollection
        Dim Result As New MyCommandItemCollection
        ' Count is set first and the array is sized from it, giving indices 0 to Count-1. Adding
        ' an option means raising Count and giving the option the next free Index.
        Result.Count = 6
        ReDim Result.Item(Result.Count - 1)
        Result.ExtractDataOfSelectedItemOnly = False
        Result.IsEndOfBranch = True
        Result.CurrentlySelectedItemIndex = -1
        ' Each item's fields are set straight after it is assigned Nothing, so any field left
        ' unset, such as IsRequired, keeps its default value.
        Dim newItem As MyCommandItem = Nothing
        newItem.Index = 0
        newItem.DisplayName = "DB File Name"
        newItem.Switch = "/db"
        newItem.InputControlType = InputControlTypeEnum.TextBox
        newItem.AutoQuote = True
        newItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        newItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem.SyntaxPosition = 3
        Result.Item(0) = newItem
        Dim newItem2 As MyCommandItem = Nothing
        newItem2.Index = 1
        newItem2.DisplayName = "Merged Policy"
        newItem2.Switch = "/mergedpolicy"
        ' This is a CheckBox, so it gets no browse dialog and no AutoQuote, unlike the file-path
        ' text boxes.
        newItem2.InputControlType = InputControlTypeEnum.CheckBox
        newItem2.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem2.SyntaxPosition = 4
        Result.Item(1) = newItem2
        Dim newItem3 As MyCommandItem = Nothing
        newItem3.Index = 2
        newItem3.DisplayName = "Security Template File Name"
        newItem3.Switch = "/cfg"
        newItem3.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        newItem3.InputControlType = InputControlTypeEnum.TextBox
        newItem3.AutoQuote = True
        ' The template path is the only required option in Export; /db stays optional here,
        ' whereas Import and Generate RB mark it required.
        newItem3.IsRequired = True
        newItem3.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        newItem3.SyntaxPosition = 5
        Result.Item(2) = newItem3
        Dim newItem4 As MyCommandItem = Nothing
        newItem4.Index = 3
        newItem4.DisplayName = "Security Areas To Apply"
        newItem4.Switch = "/areas"
        newItem4.InputControlType = InputControlTypeEnum.TextBox
        ' Areas and log use the group 2 colour, while the db, merged-policy and template options
        ' share group 1.
        newItem4.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        newItem4.SyntaxPosition = 6
        Result.Item(3) = newItem4
        Dim newItem5 As MyCommandItem = Nothing
        newItem5.Index = 4
        newItem5.DisplayName = "Log File Name"
        newItem5.Switch = "/log"
        ' The log path uses a FileSave dialog, while the db and template paths use FileOpen.
        newItem5.BrowseDialogType = BrowseDialogTypeStruct.FileSave
        newItem5.InputControlType = InputControlTypeEnum.TextBox
        newItem5.AutoQuote = True
        newItem5.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        newItem5.SyntaxPosition = 7
        Result.Item(4) = newItem5
        Dim newItem6 As MyCommandItem = Nothing
        newItem6.Index = 5
        newItem6.DisplayName = "Help"
        newItem6.Switch = "/?"
        newItem6.ExecuteOnDBLClick = True
        newItem6.PermanentBgColor = globalHelpItemBackgroundColoR_
        ' Help is flagged IsHelpItem, has its own colour and takes the last SyntaxPosition, 8.
        newItem6.IsHelpItem = True
        newItem6.SyntaxPosition = 8
        Result.Item(5) = newItem6
        Return Result
    End Function
End Module
