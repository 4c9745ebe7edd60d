''' <summary>
''' Builds the item list for one command screen: an access-profile output file, a set of optional
''' switches and a trailing help item. Each item comes from InitializeMyCommandItem. It is numbered
''' by the running index i, given the next syntax position, and appended by enlarging the Item array
''' with ReDim Preserve. The collection is returned with Count set from the last index, so it
''' matches the number of filled entries. Syntax positions here start from a fixed base rather than
''' the shared globalNextSyntaxPosition_ counter, which this function never touches.
''' </summary>
Module ShowAccs
    Public Function InitializeShowAccsData() As MyCommandItemCollection
        Dim myItem As New MyCommandItem
        Dim myData As New MyCommandItemCollection
        ' These three collection-level flags are set the same way in every builder here;
        ' CurrentlySelectedItemIndex starts at -1, below the first valid index 0.
        myData.ExtractDataOfSelectedItemOnly = False
        myData.IsEndOfBranch = True
        myData.CurrentlySelectedItemIndex = -1
        ' i always holds the index of the last stored item, so starting at -1 makes the first
        ' increment give index 0; syntaxPosition starting at 2 gives the first item position 3.
        Dim i As Integer = -1
        Dim syntaxPosition As Integer = 2

        'Dim's-----
        myItem = InitializeMyCommandItem()
        ' Index and syntax position advance together in every block, so the nine items here get
        ' indexes 0 to 8 and positions 3 to 11.
        i += 1 : syntaxPosition += 1
        myItem.Index = i
        myItem.DisplayName = "Access Profile File"
        ' This is the only required item and the only one with no Switch set; the filter limits
        ' the save dialog to .csv files.
        myItem.FileFilterString = "CSV files(*.csv)|*.csv"
        myItem.IsRequired = True
        myItem.BrowseDialogType = BrowseDialogTypeStruct.FileSave
        myItem.InputControlType = InputControlTypeEnum.TextBox
        myItem.AutoQuote = True
        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = syntaxPosition
        ' ReDim Preserve raises the upper bound to i while keeping the items already stored; every
        ' block ends with the same two steps, and skipping the ReDim would make the next
        ' assignment fall outside the array.
        ReDim Preserve myData.Item(i)
        myData.Item(i) = myItem

        myItem = InitializeMyCommandItem()
        i += 1 : syntaxPosition += 1
        myItem.Index = i
        myItem.DisplayName = "For All NTFS Files"
        myItem.Switch = "/f"
        myItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        ' /f is the only item here that pairs a switch with a path, using TextAndCheckBox and a
        ' folder dialog instead of a plain checkbox.
        myItem.InputControlType = InputControlTypeEnum.TextAndCheckBox
        myItem.AutoQuote = True
        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = syntaxPosition
        ReDim Preserve myData.Item(i)
        myData.Item(i) = myItem

        myItem = InitializeMyCommandItem()
        i += 1 : syntaxPosition += 1
        myItem.Index = i
        myItem.DisplayName = "For Registry"
        myItem.Switch = "/r"
        myItem.InputControlType = InputControlTypeEnum.CheckBox
        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = syntaxPosition
        ReDim Preserve myData.Item(i)
        myData.Item(i) = myItem

        myItem = InitializeMyCommandItem()
        i += 1 : syntaxPosition += 1
        myItem.Index = i
        myItem.DisplayName = "For File Shares"
        myItem.Switch = "/s"
        myItem.InputControlType = InputControlTypeEnum.CheckBox
        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = syntaxPosition
        ReDim Preserve myData.Item(i)
        myData.Item(i) = myItem

        myItem = InitializeMyCommandItem()
        i += 1 : syntaxPosition += 1
        myItem.Index = i
        myItem.DisplayName = "For Printer Shares"
        myItem.Switch = "/p"
        myItem.InputControlType = InputControlTypeEnum.CheckBox
        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = syntaxPosition
        ReDim Preserve myData.Item(i)
        myData.Item(i) = myItem

        myItem = InitializeMyCommandItem()
        i += 1 : syntaxPosition += 1
        myItem.Index = i
        myItem.DisplayName = "For Local Groups"
        myItem.Switch = "/g"
        myItem.InputControlType = InputControlTypeEnum.CheckBox
        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = syntaxPosition
        ReDim Preserve myData.Item(i)
        myData.Item(i) = myItem

        myItem = InitializeMyCommandItem()
        i += 1 : syntaxPosition += 1
        myItem.Index = i
        myItem.DisplayName = "Generate Map File"
        myItem.Switch = "/m"
        myItem.BrowseDialogType = BrowseDialogTypeStruct.FileSave
        myItem.InputControlType = InputControlTypeEnum.TextBox
        myItem.AutoQuote = True
        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = syntaxPosition
        ReDim Preserve myData.Item(i)
        myData.Item(i) = myItem

        myItem = InitializeMyCommandItem()
        i += 1 : syntaxPosition += 1
        myItem.Index = i
        myItem.DisplayName = "Omit Built in Groups"
        myItem.Switch = "/nobuiltins"
        myItem.InputControlType = InputControlTypeEnum.CheckBox
        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = syntaxPosition
        ReDim Preserve myData.Item(i)
        myData.Item(i) = myItem


        'HELP-----------------------
        Dim myHelpItem As New MyCommandItem
        ' The help item is created with New rather than InitializeMyCommandItem and gets its own
        ' background color and IsHelpItem flag; it takes index 8 and position 11.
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

        ' i is the last index, so Count is one more: 8 + 1 = 9 items.
        myData.Count = i + 1
        Return myData
    End Function
End Module
