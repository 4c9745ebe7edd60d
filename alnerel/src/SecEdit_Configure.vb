''' <summary>
''' Builds the option list for the secedit configure command as a fixed collection of seven entries
''' stored by Index. Index and SyntaxPosition rise together, from 0 and 3 up to 6 and 9. The list
''' matches the one in SecEdit_Analyze.vb except for an added Security Areas text entry at Index 3.
''' That entry moves the log, quiet and Help entries one slot and one position later.
''' </summary>
Module SecEdit_Configure
    Public Function InitializeSecEditConfigureData() As MyCommandItemCollection
        Dim itemCollection1 As MyCommandItemCollection
        itemCollection1 = Nothing
        ' Count 7 matches New MyCommandItem(6), whose slots run from 0 to 6. Inserting or removing
        ' an entry means changing both values and every later Index and SyntaxPosition.
        itemCollection1.Count = 7
        itemCollection1.Item = New MyCommandItem(6) {}
        itemCollection1.ExtractDataOfSelectedItemOnly = False
        itemCollection1.IsEndOfBranch = True
        itemCollection1.CurrentlySelectedItemIndex = -1
        Dim item As MyCommandItem : item = Nothing

        item.Index = 0
        item.DisplayName = "DB File Name"
        item.Switch = "/db"
        item.InputControlType = InputControlTypeEnum.TextBox
        item.AutoQuote = True
        item.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        ' As in the analysis list, only the database file is marked required.
        item.IsRequired = True
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = 3
        itemCollection1.Item(item.Index) = item

        Dim item1 As MyCommandItem : item1 = Nothing
        item1.Index = 1
        item1.DisplayName = "Security Template File Name"
        item1.Switch = "/cfg"
        item1.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        item1.InputControlType = InputControlTypeEnum.TextBox
        item1.AutoQuote = True
        item1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item1.SyntaxPosition = 4
        itemCollection1.Item(item1.Index) = item1

        Dim item5 As MyCommandItem : item5 = Nothing
        item5.Index = 2
        item5.DisplayName = "Overwrite"
        item5.Switch = "/overwrite"
        item5.InputControlType = InputControlTypeEnum.CheckBox
        item5.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item5.SyntaxPosition = 5
        itemCollection1.Item(item5.Index) = item5

        Dim item4 As MyCommandItem : item4 = Nothing
        item4.Index = 3
        item4.DisplayName = "Security Areas To Apply"
        item4.Switch = "/areas"
        ' A plain text entry with no AutoQuote and no browse dialog, unlike the file-name entries
        ' around it. It shares the group 2 color with Overwrite.
        item4.InputControlType = InputControlTypeEnum.TextBox
        item4.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        item4.SyntaxPosition = 6
        itemCollection1.Item(item4.Index) = item4

        Dim item2 As MyCommandItem : item2 = Nothing
        item2.Index = 4
        item2.DisplayName = "Log File Name"
        item2.Switch = "/log"
        item2.BrowseDialogType = BrowseDialogTypeStruct.FileSave
        item2.InputControlType = InputControlTypeEnum.TextBox
        item2.AutoQuote = True
        item2.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        item2.SyntaxPosition = 7
        itemCollection1.Item(item2.Index) = item2

        Dim item3 As MyCommandItem : item3 = Nothing
        item3.Index = 5
        item3.DisplayName = "Quiet Mode"
        item3.Switch = "/quiet"
        item3.InputControlType = InputControlTypeEnum.CheckBox
        item3.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        item3.SyntaxPosition = 8
        itemCollection1.Item(item3.Index) = item3


        Dim item6 As MyCommandItem : item6 = Nothing
        item6.Index = 6
        item6.DisplayName = "Help"
        item6.Switch = "/?"
        item6.ExecuteOnDBLClick = True
        item6.PermanentBgColor = globalHelpItemBackgroundColoR_
        item6.IsHelpItem = True
        ' Position 9 is one past the analysis list's Help at 8, because the areas entry takes
        ' position 6.
        item6.SyntaxPosition = 9
        itemCollection1.Item(item6.Index) = item6

        Return itemCollection1
    End Function
End Module
