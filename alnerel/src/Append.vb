''' <summary>
''' Builds the option list for the append command as a single leaf collection: a required path
''' textbox, two pairs of checkboxes that exclude each other, an environment-variable checkbox, a
''' clear-list checkbox and a help item. Each item is created and filled, then copied into the Item
''' array. The array grows by one slot each time with ReDim Preserve, so an item's Index always
''' equals its array slot. Syntax positions come from the shared counter globalNextSyntaxPosition_.
''' The result therefore depends on that counter's value when the function is called, and the
''' function advances it.
''' </summary>
Module Append
    Public Function InitializeAppendData() As MyCommandItemCollection


        ' Every item's data is gathered, not just the selected one. The collection has no further
        ' sub-level, and -1 means nothing is selected yet.
        InitializeAppendData.ExtractDataOfSelectedItemOnly = False
        InitializeAppendData.IsEndOfBranch = True
        InitializeAppendData.CurrentlySelectedItemIndex = -1

        Dim myMyCommandItem As MyCommandItem

        Dim myCurrentItemIndex As Integer = -1
        ' The shared counter advances by one on each call, and mySyntaxPosition is then bumped
        ' before each item, so the items take consecutive positions after it. Example: if the
        ' counter is 4 on entry, it becomes 5 and the eight items get positions 6 through 13.
        globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1
        Dim mySyntaxPosition As Integer = globalNextSyntaxPosition_

        myMyCommandItem = InitializeMyCommandItem()

        myCurrentItemIndex = myCurrentItemIndex + 1
        mySyntaxPosition = mySyntaxPosition + 1
        myMyCommandItem.Index = myCurrentItemIndex
        myMyCommandItem.DisplayName = "path to append"
        ' The exclusion list names only ';', which is the switch of the clear-list item built
        ' further down.
        myMyCommandItem.ExclusiveList = ";-"
        myMyCommandItem.InputControlType = InputControlTypeEnum.Textbox
        myMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        myMyCommandItem.IsRequired = True
        myMyCommandItem.AutoQuote = True
        myMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myMyCommandItem.SyntaxPosition = mySyntaxPosition
        ' ReDim Preserve keeps the items already stored while adding the new slot at
        ' myCurrentItemIndex.
        ReDim Preserve InitializeAppendData.Item(myCurrentItemIndex)
        InitializeAppendData.Item(myCurrentItemIndex) = myMyCommandItem

        myMyCommandItem = InitializeMyCommandItem()

        myCurrentItemIndex = myCurrentItemIndex + 1
        mySyntaxPosition = mySyntaxPosition + 1
        myMyCommandItem.Index = myCurrentItemIndex
        myMyCommandItem.DisplayName = "Apply appended directories to file searches and application execution"
        myMyCommandItem.Switch = "/x:on"
        ' Lists its counterpart /x:off and the clear switch ';'. The /x:off item below mirrors
        ' this, so the two checkboxes form an either-or pair.
        myMyCommandItem.ExclusiveList = "/x:off-;-"
        myMyCommandItem.InputControlType = InputControlTypeEnum.Checkbox
        myMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myMyCommandItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve InitializeAppendData.Item(myCurrentItemIndex)
        InitializeAppendData.Item(myCurrentItemIndex) = myMyCommandItem

        myMyCommandItem = InitializeMyCommandItem()

        myCurrentItemIndex = myCurrentItemIndex + 1
        mySyntaxPosition = mySyntaxPosition + 1
        myMyCommandItem.Index = myCurrentItemIndex
        myMyCommandItem.DisplayName = "Apply appended directories only to requests to open files"
        myMyCommandItem.Switch = "/x:off"
        myMyCommandItem.ExclusiveList = "/x:on-;-"
        myMyCommandItem.InputControlType = InputControlTypeEnum.Checkbox
        myMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myMyCommandItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve InitializeAppendData.Item(myCurrentItemIndex)
        InitializeAppendData.Item(myCurrentItemIndex) = myMyCommandItem

        myMyCommandItem = InitializeMyCommandItem()

        myCurrentItemIndex = myCurrentItemIndex + 1
        mySyntaxPosition = mySyntaxPosition + 1
        myMyCommandItem.Index = myCurrentItemIndex
        myMyCommandItem.DisplayName = "Apply appended directories to file requests that already specify a path"
        myMyCommandItem.Switch = "/path:on"
        ' Same pairing for /path:on and /path:off: each lists the other plus ';'.
        myMyCommandItem.ExclusiveList = "/path:off-;-"
        myMyCommandItem.InputControlType = InputControlTypeEnum.Checkbox
        myMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myMyCommandItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve InitializeAppendData.Item(myCurrentItemIndex)
        InitializeAppendData.Item(myCurrentItemIndex) = myMyCommandItem

        myMyCommandItem = InitializeMyCommandItem()

        myCurrentItemIndex = myCurrentItemIndex + 1
        mySyntaxPosition = mySyntaxPosition + 1
        myMyCommandItem.Index = myCurrentItemIndex
        myMyCommandItem.DisplayName = "do not Apply appended directories to file requests that already specify a path"
        myMyCommandItem.Switch = "/path:off"
        myMyCommandItem.ExclusiveList = "/path:on-;-"
        myMyCommandItem.InputControlType = InputControlTypeEnum.Checkbox
        myMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myMyCommandItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve InitializeAppendData.Item(myCurrentItemIndex)
        InitializeAppendData.Item(myCurrentItemIndex) = myMyCommandItem

        myMyCommandItem = InitializeMyCommandItem()

        myCurrentItemIndex = myCurrentItemIndex + 1
        mySyntaxPosition = mySyntaxPosition + 1
        myMyCommandItem.Index = myCurrentItemIndex
        myMyCommandItem.DisplayName = "Store copy of the appended directory list in an environment variable named APPEND"
        myMyCommandItem.Switch = "/e"
        myMyCommandItem.ExclusiveList = ";-"
        myMyCommandItem.InputControlType = InputControlTypeEnum.Checkbox
        myMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myMyCommandItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve InitializeAppendData.Item(myCurrentItemIndex)
        InitializeAppendData.Item(myCurrentItemIndex) = myMyCommandItem

        myMyCommandItem = InitializeMyCommandItem()

        myCurrentItemIndex = myCurrentItemIndex + 1
        mySyntaxPosition = mySyntaxPosition + 1
        myMyCommandItem.Index = myCurrentItemIndex
        myMyCommandItem.DisplayName = "clear the appended directory list"
        ' The clear item's switch is ';' itself. Instead of an ExclusiveList it sets
        ' ExclusiveToAll, and it uses the second background group.
        myMyCommandItem.Switch = ";"
        myMyCommandItem.InputControlType = InputControlTypeEnum.Checkbox
        myMyCommandItem.ExclusiveToAll = True
        myMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        myMyCommandItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve InitializeAppendData.Item(myCurrentItemIndex)
        InitializeAppendData.Item(myCurrentItemIndex) = myMyCommandItem

        ' The help item is made with New rather than InitializeMyCommandItem, so none of that
        ' function's setup applies and no InputControlType is assigned. It is flagged as help and
        ' runs on double-click.
        Dim myHelpItem As New MyCommandItem
        myCurrentItemIndex = myCurrentItemIndex + 1
        mySyntaxPosition = mySyntaxPosition + 1
        myHelpItem.Index = myCurrentItemIndex
        myHelpItem.DisplayName = "Help"
        myHelpItem.Switch = "/?"
        myHelpItem.ExecuteOnDBLClick = True
        myHelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        myHelpItem.IsHelpItem = True
        myHelpItem.SyntaxPosition = mySyntaxPosition
        ReDim Preserve InitializeAppendData.Item(myCurrentItemIndex)
        InitializeAppendData.Item(myCurrentItemIndex) = myHelpItem

        ' Count is the last index plus one: 8 here, for indices 0 to 7.
        InitializeAppendData.Count = myCurrentItemIndex + 1

    End Function
End Module
