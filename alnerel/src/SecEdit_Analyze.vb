''' <summary>
''' Builds the option list for the secedit analysis command as a fixed collection of six entries
''' stored by Index. Index and SyntaxPosition rise together, from 0 and 3 up to 5 and 8, so slot
''' order and switch order match. Background color groups split the entries into the two file names,
''' the overwrite flag, and the log and quiet options, with Help in its own color.
''' </summary>
Module SecEdit_Analyze
    Public Function InitializeSecEditAnalyzeData() As MyCommandItemCollection
        Dim itemCollection As MyCommandItemCollection
        itemCollection = Nothing
        ' Count 6 matches New MyCommandItem(5), whose slots run from 0 to 5. Adding an entry means
        ' changing both values.
        itemCollection.Count = 6
        itemCollection.Item = New MyCommandItem(5) {}
        itemCollection.ExtractDataOfSelectedItemOnly = False
        itemCollection.IsEndOfBranch = True
        itemCollection.CurrentlySelectedItemIndex = -1

        Dim item As MyCommandItem : item = Nothing
        item.Index = 0
        item.DisplayName = "DB File Name"
        item.Switch = "/db"
        item.InputControlType = InputControlTypeEnum.TextBox
        item.AutoQuote = True
        item.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        ' Only the database file is marked required; the template and log entries are optional.
        item.IsRequired = True
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = 3
        itemCollection.Item(item.Index) = item


        Dim item1 As MyCommandItem
        item1 = Nothing
        item1.Index = 1
        item1.DisplayName = "Security Template File Name"
        item1.Switch = "/cfg"
        item1.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        item1.InputControlType = InputControlTypeEnum.TextBox
        item1.AutoQuote = True
        item1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item1.SyntaxPosition = 4
        itemCollection.Item(item1.Index) = item1

        Dim item5 As MyCommandItem : item5 = Nothing
        item5.Index = 2
        item5.DisplayName = "Overwrite"
        item5.Switch = "/overwrite"
        item5.InputControlType = InputControlTypeEnum.CheckBox
        item5.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item5.SyntaxPosition = 5
        itemCollection.Item(item5.Index) = item5

        Dim item2 As MyCommandItem : item2 = Nothing
        item2.Index = 3
        item2.DisplayName = "Log File Name"
        item2.Switch = "/log"
        ' Uses a save dialog, unlike the two open dialogs for the database and template files.
        item2.BrowseDialogType = BrowseDialogTypeStruct.FileSave
        item2.InputControlType = InputControlTypeEnum.TextBox
        item2.AutoQuote = True
        item2.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        item2.SyntaxPosition = 6
        itemCollection.Item(item2.Index) = item2

        Dim item3 As MyCommandItem : item3 = Nothing
        item3.Index = 4
        item3.DisplayName = "Quiet Mode"
        item3.Switch = "/quiet"
        item3.InputControlType = InputControlTypeEnum.CheckBox
        item3.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        item3.SyntaxPosition = 7
        itemCollection.Item(item3.Index) = item3


        Dim item6 As MyCommandItem : item6 = Nothing
        item6.Index = 5
        item6.DisplayName = "Help"
        item6.Switch = "/?"
        item6.ExecuteOnDBLClick = True
        item6.PermanentBgColor = globalHelpItemBackgroundColoR_
        item6.IsHelpItem = True
        ' Position 8 follows the quiet option at 7, which keeps Help last.
        item6.SyntaxPosition = 8
        itemCollection.Item(item6.Index) = item6

        Return itemCollection
    End Function
End Module
