' Builds the option table for one command as a MyCommandItemCollection: thirteen argument entries
' followed by a help entry. Each entry gets a display name, an optional switch, an input control
' type, a background color group and a syntax position. Entries are created one at a time from
' InitializeMyCommandItem, filled in, and appended by growing the Item array, while ItemIndex and
' SyntaxPosition advance together. Rules between entries are written as strings in
' DependencyPolicies and ExclusiveList, which refer to other entries by switch or, when an entry
' has none, by display name. Each call reads the shared globalNextSyntaxPosition_ and advances it
' once.
Option Strict On
Option Explicit On

Module SetX
    ''' <summary>
    ''' Returns the filled collection. Count is set only at the end, so it equals the number of
    ''' entries appended: 14 here, at indices 0 to 13.
    ''' </summary>
    Public Function InitializeSetXData() As MyCommandItemCollection
        InitializeSetXData.ExtractDataOfSelectedItemOnly = False
        InitializeSetXData.IsEndOfBranch = True
        ' Starts at -1, one below the first valid index 0.
        InitializeSetXData.CurrentlySelectedItemIndex = -1

        Dim TMCI As MyCommandItem = Nothing

        ' ItemIndex starts at -1 because every entry block increments it before use, so the first
        ' entry lands at index 0.
        Dim ItemIndex As Integer = -1
        ' The shared counter advances once per call, not once per entry. Example: if it was 5, it
        ' becomes 6, the first entry below gets syntax position 7 and the help entry gets 20.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1 'the next syntax position
        Dim SyntaxPosition As Integer = globalNextSyntaxPosition_

        ' Each block starts from a fresh InitializeMyCommandItem result, so no field set for a
        ' previous entry carries over through the reused TMCI. The first three entries use color
        ' group 3, and all later argument entries use group 1.
        TMCI = InitializeMyCommandItem()
        ItemIndex += 1 : SyntaxPosition += 1 : TMCI.Index = ItemIndex
        TMCI.DisplayName = "remote system"
        TMCI.Switch = "/s"
        TMCI.InputControlType = InputControlTypeEnum.TextBox
        TMCI.AutoQuote = True
        TMCI.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        TMCI.SyntaxPosition = SyntaxPosition
        ' ReDim Preserve grows Item by one slot and keeps the earlier entries, so after each block
        ' the array length equals ItemIndex + 1.
        ReDim Preserve InitializeSetXData.Item(ItemIndex) : InitializeSetXData.Item(ItemIndex) = TMCI

        TMCI = InitializeMyCommandItem()
        ItemIndex += 1 : SyntaxPosition += 1 : TMCI.Index = ItemIndex
        TMCI.DisplayName = "user name"
        TMCI.Switch = "/u"
        TMCI.InputControlType = InputControlTypeEnum.TextBox
        TMCI.BrowseDialogType = BrowseDialogTypeStruct.Users
        TMCI.AutoQuote = True
        TMCI.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        TMCI.SyntaxPosition = SyntaxPosition
        ReDim Preserve InitializeSetXData.Item(ItemIndex) : InitializeSetXData.Item(ItemIndex) = TMCI

        TMCI = InitializeMyCommandItem()
        ItemIndex += 1 : SyntaxPosition += 1 : TMCI.Index = ItemIndex
        TMCI.DisplayName = "password"
        TMCI.Switch = "/p"
        ' The password entry's policy names the user name entry by its switch /u.
        TMCI.DependencyPolicies = "/u^0~24"
        TMCI.InputControlType = InputControlTypeEnum.TextBox
        TMCI.IsPassword = True
        TMCI.AutoQuote = True
        TMCI.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        TMCI.SyntaxPosition = SyntaxPosition
        ReDim Preserve InitializeSetXData.Item(ItemIndex) : InitializeSetXData.Item(ItemIndex) = TMCI

        TMCI = InitializeMyCommandItem()
        ItemIndex += 1 : SyntaxPosition += 1 : TMCI.Index = ItemIndex
        TMCI.DisplayName = "file name"
        TMCI.Switch = "/f"
        ' File name, environment variable value and /k each name the other two in both
        ' DependencyPolicies and ExclusiveList, forming a mutually exclusive set of three.
        ' Changing one of these lists means updating the other two to match. Policy entries are
        ' separated by commas, and exclusive names are delimited by dashes.
        TMCI.DependencyPolicies = "/k^14~0,environment variable value^14~0"
        TMCI.ExclusiveList = "/k-environment variable value-"
        TMCI.InputControlType = InputControlTypeEnum.TextBox
        TMCI.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        TMCI.IsRequired = True
        TMCI.AutoQuote = True
        TMCI.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TMCI.SyntaxPosition = SyntaxPosition
        ReDim Preserve InitializeSetXData.Item(ItemIndex) : InitializeSetXData.Item(ItemIndex) = TMCI


        TMCI = InitializeMyCommandItem()
        ItemIndex += 1 : SyntaxPosition += 1 : TMCI.Index = ItemIndex
        ' This entry and the next have no Switch, so other entries refer to them by display name.
        ' This one excludes /x, and /x excludes it back.
        TMCI.DisplayName = "environment variable"
        TMCI.DependencyPolicies = "/x^14~0"
        TMCI.ExclusiveList = "/x-"
        TMCI.InputControlType = InputControlTypeEnum.TextBox
        TMCI.IsRequired = True
        TMCI.AutoQuote = True
        TMCI.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TMCI.SyntaxPosition = SyntaxPosition
        ReDim Preserve InitializeSetXData.Item(ItemIndex) : InitializeSetXData.Item(ItemIndex) = TMCI

        TMCI = InitializeMyCommandItem()
        ItemIndex += 1 : SyntaxPosition += 1 : TMCI.Index = ItemIndex
        TMCI.DisplayName = "environment variable value"
        TMCI.DependencyPolicies = "/k^14~0,/f^14~0"
        TMCI.ExclusiveList = "/k-/f-"
        TMCI.InputControlType = InputControlTypeEnum.TextBox
        TMCI.IsRequired = True
        TMCI.AutoQuote = True
        TMCI.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TMCI.SyntaxPosition = SyntaxPosition
        ReDim Preserve InitializeSetXData.Item(ItemIndex) : InitializeSetXData.Item(ItemIndex) = TMCI

        TMCI = InitializeMyCommandItem()
        ItemIndex += 1 : SyntaxPosition += 1 : TMCI.Index = ItemIndex
        TMCI.DisplayName = "set environment variable value from registry key"
        TMCI.Switch = "/k"
        TMCI.DependencyPolicies = "/f^14~0,environment variable value^14~0"
        TMCI.ExclusiveList = "/f-environment variable value-"
        TMCI.InputControlType = InputControlTypeEnum.TextBox
        TMCI.IsRequired = True
        TMCI.AutoQuote = True
        TMCI.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TMCI.SyntaxPosition = SyntaxPosition
        ReDim Preserve InitializeSetXData.Item(ItemIndex) : InitializeSetXData.Item(ItemIndex) = TMCI

        TMCI = InitializeMyCommandItem()
        ItemIndex += 1 : SyntaxPosition += 1 : TMCI.Index = ItemIndex
        TMCI.DisplayName = "absolute file coordinates to search within file (line X,item Y)"
        TMCI.Switch = "/a"
        ' One policy here joins two references with '+'. /a and /r exclude each other through
        ' their ExclusiveList values.
        TMCI.DependencyPolicies = "/f+environment variable^14~24"
        TMCI.ExclusiveList = "/r-"
        TMCI.InputControlType = InputControlTypeEnum.TextBox
        TMCI.AutoQuote = True
        TMCI.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TMCI.SyntaxPosition = SyntaxPosition
        ReDim Preserve InitializeSetXData.Item(ItemIndex) : InitializeSetXData.Item(ItemIndex) = TMCI

        TMCI = InitializeMyCommandItem()
        ItemIndex += 1 : SyntaxPosition += 1 : TMCI.Index = ItemIndex
        TMCI.DisplayName = "relative file coordinates with respect to 'String' to search"
        TMCI.Switch = "/r"
        TMCI.DependencyPolicies = "/f+environment variable^14~24"
        TMCI.ExclusiveList = "/a-"
        TMCI.InputControlType = InputControlTypeEnum.TextBox
        TMCI.AutoQuote = True
        TMCI.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TMCI.SyntaxPosition = SyntaxPosition
        ReDim Preserve InitializeSetXData.Item(ItemIndex) : InitializeSetXData.Item(ItemIndex) = TMCI

        TMCI = InitializeMyCommandItem()
        ItemIndex += 1 : SyntaxPosition += 1 : TMCI.Index = ItemIndex
        TMCI.DisplayName = "string"
        ' The string entry has no switch and depends only on /r, the relative-coordinates entry.
        TMCI.DependencyPolicies = "/r^13~24"
        TMCI.InputControlType = InputControlTypeEnum.TextBox
        TMCI.AutoQuote = True
        TMCI.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TMCI.SyntaxPosition = SyntaxPosition
        ReDim Preserve InitializeSetXData.Item(ItemIndex) : InitializeSetXData.Item(ItemIndex) = TMCI

        TMCI = InitializeMyCommandItem()
        ItemIndex += 1 : SyntaxPosition += 1 : TMCI.Index = ItemIndex
        TMCI.DisplayName = "set variable in the system wide (HKEY_LOCAL_MACHINE) environment"
        TMCI.Switch = "/m"
        TMCI.DependencyPolicies = "environment variable^14~24"
        ' This entry and /x are check boxes and set no AutoQuote, unlike the text box entries.
        TMCI.InputControlType = InputControlTypeEnum.CheckBox
        TMCI.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TMCI.SyntaxPosition = SyntaxPosition
        ReDim Preserve InitializeSetXData.Item(ItemIndex) : InitializeSetXData.Item(ItemIndex) = TMCI

        TMCI = InitializeMyCommandItem()
        ItemIndex += 1 : SyntaxPosition += 1 : TMCI.Index = ItemIndex
        TMCI.DisplayName = "Display file contents with X,Y coordinates"
        TMCI.Switch = "/x"
        TMCI.DependencyPolicies = "/f^14~24"
        TMCI.ExclusiveList = "-environment variable-"
        TMCI.InputControlType = InputControlTypeEnum.CheckBox
        TMCI.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TMCI.SyntaxPosition = SyntaxPosition
        ReDim Preserve InitializeSetXData.Item(ItemIndex) : InitializeSetXData.Item(ItemIndex) = TMCI

        TMCI = InitializeMyCommandItem()
        ItemIndex += 1 : SyntaxPosition += 1 : TMCI.Index = ItemIndex
        TMCI.DisplayName = "additional delimiters"
        TMCI.Switch = "/d"
        TMCI.DependencyPolicies = "/f^14~24"
        TMCI.InputControlType = InputControlTypeEnum.TextBox
        TMCI.AutoQuote = True
        TMCI.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TMCI.SyntaxPosition = SyntaxPosition
        ReDim Preserve InitializeSetXData.Item(ItemIndex) : InitializeSetXData.Item(ItemIndex) = TMCI

        ' The help entry starts from Nothing rather than from InitializeMyCommandItem, so only the
        ' fields assigned below get values, and no InputControlType is set.
        Dim HelpMyCommandItem As MyCommandItem : HelpMyCommandItem = Nothing

        ItemIndex += 1 : SyntaxPosition += 1 : HelpMyCommandItem.Index = ItemIndex
        HelpMyCommandItem.DisplayName = "Help"
        HelpMyCommandItem.Switch = "/?"
        HelpMyCommandItem.ExecuteOnDBLClick = True
        HelpMyCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpMyCommandItem.IsHelpItem = True
        HelpMyCommandItem.SyntaxPosition = SyntaxPosition

        ReDim Preserve InitializeSetXData.Item(ItemIndex) : InitializeSetXData.Item(ItemIndex) = HelpMyCommandItem

        ' Count is derived from the last index: 13 + 1 = 14 entries.
        InitializeSetXData.Count = ItemIndex + 1
    End Function
End Module
