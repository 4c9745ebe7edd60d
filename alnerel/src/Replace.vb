''' <summary>
''' Builds the option list for the Replace command as a MyCommandItemCollection: two text-box path
''' fields, six checkbox switches and a help entry, in that fixed order. InitializeReplaceData
''' creates each entry, gives it a running Index and SyntaxPosition, and appends it by growing the
''' collection's Item array one slot at a time. Count is set only after the last append, so the
''' array length and Count agree at nine entries.
''' </summary>
Module Replace

#Region " InitializeReplaceData "

    ''' <summary>
    ''' Builds and returns a new collection on each call; nothing is kept between calls.
    ''' </summary>
    Public Function InitializeReplaceData() As MyCommandItemCollection

        Dim ReplaceData As MyCommandItemCollection

        ReplaceData = New MyCommandItemCollection

        ' Do not show collection belonging to a single folder
        ReplaceData.ExtractDataOfSelectedItemOnly = False
        ' Call the item the last item on the last item-collection hierarchy of the sub-configuration group
        ReplaceData.IsEndOfBranch = True
        ' No item will be automatically selected by default
        ReplaceData.CurrentlySelectedItemIndex = -1

        Dim Item As MyCommandItem
        Item = New MyCommandItem

        ' Both counters are incremented before each use, so the first item gets Index 0 and
        ' SyntaxPosition 3. Every later item keeps SyntaxPosition equal to Index plus three, so
        ' inserting an item shifts the positions of all items after it.
        Dim Index As Integer = -1
        Dim Position As Integer = 2

        Item = InitializeMyCommandItem()
        ' Set the index of this item
        Index = Index + 1 : Position = Position + 1 : Item.Index = Index
        Item.DisplayName = "Source File(s)"
        ' Only this item sets IsRequired; the destination below is left optional.
        Item.IsRequired = True
        Item.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        ' Set the control type
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.AutoQuote = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = Position
        ' Increment the number of items in the data list
        ReDim Preserve ReplaceData.Item(Index) : ReplaceData.Item(Index) = Item

        Item = InitializeMyCommandItem()
        Index = Index + 1 : Position = Position + 1 : Item.Index = Index
        Item.DisplayName = "Destination"
        ' The destination is browsed as a folder, while the source above is browsed as files to
        ' open.
        Item.BrowseDialogType = BrowseDialogTypeStruct.Folder
        Item.InputControlType = InputControlTypeEnum.TextBox
        Item.AutoQuote = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = Position
        ReDim Preserve ReplaceData.Item(Index) : ReplaceData.Item(Index) = Item

        Item = InitializeMyCommandItem()
        Index = Index + 1 : Position = Position + 1 : Item.Index = Index
        Item.DisplayName = "Add New Files To Destination"
        Item.Switch = "/a"
        ' ExclusiveList links /a with /s and /u, and those two items list /a back in their own
        ' ExclusiveList. Any change to this relation must update both sides.
        Item.ExclusiveList = "/s-/u-"
        Item.InputControlType = InputControlTypeEnum.CheckBox
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = Position
        ReDim Preserve ReplaceData.Item(Index) : ReplaceData.Item(Index) = Item


        Item = InitializeMyCommandItem()
        Index = Index + 1 : Position = Position + 1 : Item.Index = Index
        Item.DisplayName = "Prompt For Confirmation"
        Item.Switch = "/p"
        ' Like /r and /w, this switch has no ExclusiveList entry.
        Item.InputControlType = InputControlTypeEnum.CheckBox
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = Position
        ReDim Preserve ReplaceData.Item(Index) : ReplaceData.Item(Index) = Item

        Item = InitializeMyCommandItem()
        Index = Index + 1 : Position = Position + 1 : Item.Index = Index
        Item.DisplayName = "Replace Read-Only And Unprotected Files"
        Item.Switch = "/r"
        Item.InputControlType = InputControlTypeEnum.CheckBox
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = Position
        ReDim Preserve ReplaceData.Item(Index) : ReplaceData.Item(Index) = Item

        Item = InitializeMyCommandItem()
        Index = Index + 1 : Position = Position + 1 : Item.Index = Index
        Item.DisplayName = "Replace Files In All Sub-directories"
        Item.Switch = "/s"
        Item.ExclusiveList = "/a-"
        Item.InputControlType = InputControlTypeEnum.CheckBox
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = Position
        ReDim Preserve ReplaceData.Item(Index) : ReplaceData.Item(Index) = Item

        Item = InitializeMyCommandItem()
        Index = Index + 1 : Position = Position + 1 : Item.Index = Index
        Item.DisplayName = "Wait For Disk Insertion"
        Item.Switch = "/w"
        Item.InputControlType = InputControlTypeEnum.CheckBox
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = Position
        ReDim Preserve ReplaceData.Item(Index) : ReplaceData.Item(Index) = Item

        Item = InitializeMyCommandItem()
        Index = Index + 1 : Position = Position + 1 : Item.Index = Index
        Item.DisplayName = "Replace/Update Only Files Older Than Source Files"
        Item.Switch = "/u"
        Item.ExclusiveList = "/a-"
        Item.InputControlType = InputControlTypeEnum.CheckBox
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = Position
        ReDim Preserve ReplaceData.Item(Index) : ReplaceData.Item(Index) = Item

        ' Built with New instead of InitializeMyCommandItem, so it gets none of that function's
        ' defaults. It also sets no InputControlType, and is marked as the help entry that runs on
        ' double-click.
        Dim HelpItem As MyCommandItem : HelpItem = New MyCommandItem

        Index = Index + 1 : Position = Position + 1 : HelpItem.Index = Index
        HelpItem.DisplayName = "Help"
        HelpItem.Switch = "/?"
        HelpItem.ExecuteOnDBLClick = True
        HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpItem.IsHelpItem = True
        HelpItem.SyntaxPosition = Position
        ReDim Preserve ReplaceData.Item(Index) : ReplaceData.Item(Index) = HelpItem


        ' Set the number of items in the data list
        ReplaceData.Count = Index + 1

        ' With the nine items above, Index ends at 8, so Count was set to 9 just before. The
        ' collection is returned through the function name.
        InitializeReplaceData = ReplaceData

    End Function

#End Region

End Module
