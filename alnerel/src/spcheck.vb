''' <summary>
''' Builds the item list for a configuration check command: an .ini input file, a .rpt report file
''' and a help item. Each file item holds separate switch strings for its text box
''' (TextboxOnlySwitch) and its combo box (ComboboxOnlySwitch "default"). It also carries a
''' one-entry combo list filled in place rather than through SetComboBoxData. Positions start at a
''' fixed base of 3.
''' </summary>
Module SPCheck
    Public Function InitializeSPCheckData() As MyCommandItemCollection
        Dim myItem As New MyCommandItem
        Dim myData As New MyCommandItemCollection
        myData.ExtractDataOfSelectedItemOnly = False
        myData.IsEndOfBranch = True
        myData.CurrentlySelectedItemIndex = -1
        Dim i As Integer = -1
        Dim syntaxPosition As Integer = 2

        'Dim's-----
        myItem = InitializeMyCommandItem()
        i += 1 : syntaxPosition += 1
        myItem.Index = i
        myItem.DisplayName = "Ini File"
        myItem.TextboxOnlySwitch = "/i"
        myItem.ComboboxOnlySwitch = "default"
        myItem.FileFilterString = "Ini files(*.ini)|*.ini"
        ' The combo list is sized by hand: Count is set to 1, and ReDim without Preserve makes
        ' Item hold exactly index 0, dropping anything stored there before.
        myItem.ComboBoxItems.Count = 1
        ReDim myItem.ComboBoxItems.Item(0)
        myItem.ComboBoxItems.Item(0).DisplayName = "Spcheck.ini"
        ' The entry's Switch is the lower-case file name, while its DisplayName is capitalized.
        myItem.ComboBoxItems.Item(0).Switch = "spcheck.ini"
        myItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        myItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        myItem.AutoQuote = True
        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = syntaxPosition
        ReDim Preserve myData.Item(i)
        myData.Item(i) = myItem

        myItem = InitializeMyCommandItem()
        i += 1 : syntaxPosition += 1
        myItem.Index = i
        myItem.DisplayName = "Report File"
        myItem.TextboxOnlySwitch = "/r"
        myItem.ComboboxOnlySwitch = "default"
        myItem.FileFilterString = "Report files(*.rpt)|*.rpt"
        myItem.ComboBoxItems.Count = 1
        ReDim myItem.ComboBoxItems.Item(0)
        myItem.ComboBoxItems.Item(0).DisplayName = "Spcheck.rpt"
        myItem.ComboBoxItems.Item(0).Switch = "spcheck.rpt"
        ' Unlike the ini item, the report uses a save dialog and a .rpt filter.
        myItem.BrowseDialogType = BrowseDialogTypeStruct.FileSave
        myItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        myItem.AutoQuote = True
        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = syntaxPosition
        ReDim Preserve myData.Item(i)
        myData.Item(i) = myItem

        'HELP-----------------------
        Dim myHelpItem As New MyCommandItem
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

        ' Two file items plus help end at index 2, so Count is 3.
        myData.Count = i + 1
        Return myData
    End Function
End Module
