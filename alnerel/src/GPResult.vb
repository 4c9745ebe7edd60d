' Builds the option items for the gpresult command once and keeps them in Static locals, so later
' calls return the cached collection without rebuilding it. The collection is sized up front to 11
' entries, and each entry goes to a hard-coded index with a hard-coded position from 2 to 12. The
' two combo-box entries have their choices written straight into their ComboBoxItems arrays. The
' /R entry and the Output Detail entry each list the other as exclusive.
Option Explicit On

Module GPResult
    Public Function InitializeGPResultData() As MyCommandItemCollection

        ' Static locals persist across calls, so the flag and the cached collection survive from
        ' one call to the next. Nothing in this function resets them.
        Static Initialized As Boolean = False
        Static CachedData As MyCommandItemCollection

        If Initialized = True Then Return CachedData

        'Init struct
        Dim rDt As New MyCommandItemCollection
        rDt.Count = 11
        ' Count is set first and the array is sized from it, so Count - 1 = 10 gives slots 0
        ' through 10. Adding an entry means raising Count as well as giving the entry its own
        ' index.
        ReDim rDt.Item(rDt.Count - 1)
        rDt.ExtractDataOfSelectedItemOnly = False
        rDt.IsEndOfBranch = True
        rDt.CurrentlySelectedItemIndex = -1
        rDt.ParentName = "GPResult"

        Dim iItem As New MyCommandItem

        'Remote System
        iItem = InitializeMyCommandItem()
        iItem.Index = 0
        iItem.DisplayName = "Remote System"
        iItem.Switch = "/S"
        iItem.InputControlType = InputControlTypeEnum.TextBox
        iItem.AutoQuote = True
        iItem.PermanentBgColor = GlobalItemGroup_1_BackgroundColoR_
        iItem.SyntaxPosition = 2
        rDt.Item(0) = iItem

        'Run as User
        iItem = New MyCommandItem
        iItem.Index = 1
        iItem.DisplayName = "Run as User"
        iItem.Switch = "/U"
        iItem.InputControlType = InputControlTypeEnum.TextBox
        iItem.BrowseDialogType = BrowseDialogTypeStruct.Users
        iItem.AutoQuote = True
        iItem.PermanentBgColor = GlobalItemGroup_1_BackgroundColoR_
        iItem.SyntaxPosition = 3
        rDt.Item(1) = iItem

        'Password
        iItem = New MyCommandItem
        iItem.Index = 2
        iItem.DisplayName = "Password"
        iItem.Switch = "/P"
        iItem.IsPassword = True
        iItem.InputControlType = InputControlTypeEnum.TextBox
        iItem.AutoQuote = True
        iItem.PermanentBgColor = GlobalItemGroup_1_BackgroundColoR_
        iItem.SyntaxPosition = 4
        rDt.Item(2) = iItem

        'Target User Name
        iItem = New MyCommandItem
        iItem.Index = 3
        iItem.DisplayName = "Target User Name"
        iItem.Switch = "/USER"
        iItem.BrowseDialogType = BrowseDialogTypeStruct.Users
        iItem.InputControlType = InputControlTypeEnum.TextBox
        iItem.AutoQuote = True
        iItem.PermanentBgColor = GlobalItemGroup_1_BackgroundColoR_
        iItem.SyntaxPosition = 5
        rDt.Item(3) = iItem

        'Scope
        iItem = New MyCommandItem
        iItem.Index = 4
        iItem.DisplayName = "Scope"
        iItem.Switch = "/SCOPE"
        iItem.InputControlType = InputControlTypeEnum.ComboBox

        iItem.ComboBoxItems.Count = 2
        ' Count and the array are set together, with Count - 1 giving the two slots filled below.
        ' Each choice holds its own Switch text, computer or user.
        ReDim iItem.ComboBoxItems.Item(iItem.ComboBoxItems.Count - 1)

        iItem.ComboBoxItems.Item(0).DisplayName = "Computer"
        iItem.ComboBoxItems.Item(0).Switch = "computer"

        iItem.ComboBoxItems.Item(1).DisplayName = "User"
        iItem.ComboBoxItems.Item(1).Switch = "user"
        iItem.PermanentBgColor = GlobalItemGroup_1_BackgroundColoR_
        iItem.SyntaxPosition = 6
        rDt.Item(4) = iItem

        'Save report in XML format
        iItem = New MyCommandItem
        iItem.Index = 5
        iItem.DisplayName = "Save report in XML format"
        iItem.Switch = "/X"
        iItem.InputControlType = InputControlTypeEnum.TextBox
        iItem.BrowseDialogType = BrowseDialogTypeStruct.FileSave
        iItem.AutoQuote = True
        ' The filter uses the standard file-dialog format: a description, a bar, then the file
        ' pattern.
        iItem.FileFilterString = "XML File(*.xml)|*.xml"
        iItem.PermanentBgColor = GlobalItemGroup_3_BackgroundColoR_
        iItem.SyntaxPosition = 7
        rDt.Item(5) = iItem

        'Save report in HTML format
        iItem = New MyCommandItem
        iItem.Index = 6
        iItem.DisplayName = "Save report in HTML format"
        iItem.Switch = "/H"
        iItem.InputControlType = InputControlTypeEnum.TextBox
        iItem.BrowseDialogType = BrowseDialogTypeStruct.FileSave
        iItem.AutoQuote = True
        iItem.FileFilterString = "HTML File(*.html)|*.html"
        iItem.PermanentBgColor = GlobalItemGroup_3_BackgroundColoR_
        iItem.SyntaxPosition = 8
        rDt.Item(6) = iItem

        'Forcefully overwrite existing HTML or XML files
        iItem = InitializeMyCommandItem()
        iItem.Index = 7
        iItem.DisplayName = "Forcefully overwrite existing HTML or XML files"
        iItem.Switch = "/F"
        iItem.InputControlType = InputControlTypeEnum.CheckBox
        iItem.PermanentBgColor = GlobalItemGroup_3_BackgroundColoR_
        iItem.SyntaxPosition = 9
        rDt.Item(7) = iItem


        'Display RSoP summary data
        iItem = InitializeMyCommandItem()
        iItem.Index = 8
        iItem.DisplayName = "Display RSoP summary data"
        iItem.Switch = "/R"
        ' This ExclusiveList names the Output Detail entry by its DisplayName, while Output Detail
        ' names /R by its switch. Renaming either entry means keeping these strings matching.
        iItem.ExclusiveList = "-Output Detail-"
        iItem.InputControlType = InputControlTypeEnum.CheckBox
        iItem.PermanentBgColor = GlobalItemGroup_1_BackgroundColoR_
        iItem.SyntaxPosition = 10
        rDt.Item(8) = iItem

        'Output Detail
        iItem = New MyCommandItem
        iItem.Index = 9
        iItem.DisplayName = "Output Detail"
        iItem.ExclusiveList = "/R-"
        ' This entry has no Switch of its own. Each choice below carries its own switch, /V or /Z.
        iItem.InputControlType = InputControlTypeEnum.ComboBox

        iItem.ComboBoxItems.Count = 2
        ReDim iItem.ComboBoxItems.Item(iItem.ComboBoxItems.Count - 1)

        iItem.ComboBoxItems.Item(0).DisplayName = "Verbose"
        iItem.ComboBoxItems.Item(0).Switch = "/V"

        iItem.ComboBoxItems.Item(1).DisplayName = "Super-Verbose"
        iItem.ComboBoxItems.Item(1).Switch = "/Z"
        iItem.ForceTextValueColorToSwitchColor = True
        iItem.PermanentBgColor = GlobalItemGroup_1_BackgroundColoR_
        iItem.SyntaxPosition = 11
        rDt.Item(9) = iItem

        'Help
        Dim HelpItem As New MyCommandItem
        HelpItem.Index = 10
        HelpItem.DisplayName = "Help"
        HelpItem.Switch = "/?"
        HelpItem.ExecuteOnDBLClick = True
        HelpItem.PermanentBgColor = GlobalHelpItemBackgroundColoR_
        HelpItem.IsHelpItem = True
        HelpItem.SyntaxPosition = 12
        rDt.Item(10) = HelpItem


        ' The flag and the cache are set only after every entry is written. If building throws
        ' partway through, the next call starts over from scratch.
        Initialized = True
        CachedData = rDt
        InitializeGPResultData = CachedData
    End Function

End Module
