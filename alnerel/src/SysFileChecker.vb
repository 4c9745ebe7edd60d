''' <summary>
''' Builds and returns the system file checker's option list as a MyCommandItemCollection, with one
''' entry per command-line switch followed by a help entry. A single function repeats one pattern
''' for each entry: raise index_ and nextSyntaxPosition, fill one MyCommandItem, grow the Item array
''' by one with ReDim Preserve, then store the item. Both counters move together, so each item's
''' slot, Index and SyntaxPosition follow the order of the blocks, and moving a block reorders all
''' three. Background colours come from shared values on alnerel that group related switches. Count
''' is written only after the help item is stored, so it matches the array length.
''' </summary>
Module SysFileChecker


    ''' <summary>
    ''' Builds the system file checker option list. It holds eleven options followed by a help item,
    ''' stored in Item(0) to Item(11), and Count ends up as 12. Each item's Index always equals its
    ''' slot in the array.
    ''' </summary>
    Public Function InitializeSysFileCheckerData() As MyCommandItemCollection

        ' The same three header values open every list builder shown here; only the items that
        ' follow differ between lists.
        Dim myCommandItemCollection_1 As MyCommandItemCollection
        '=======================================================================
        With myCommandItemCollection_1
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' A value of -1 means no item is selected, because valid slots start at 0.
            .CurrentlySelectedItemIndex = -1
        End With
        '=======================================================================
        Dim myCommandItem_1 As New MyCommandItem
        '=======================================================================
        Dim index_ As Integer = -1
        ' Positions start at 3 here, because 2 is raised before its first use, and they rise by
        ' one per item, so the help item ends at 14. Positions follow list order, so inserting an
        ' item in the middle shifts every later position by one.
        Dim nextSyntaxPosition As Integer = 2
        '=======================================================================
        myCommandItem_1 = Functions.InitializeMyCommandItem()
        ' index_ starts at -1, so the first item lands in slot 0. Raising it before use keeps
        ' Index and the array slot equal for every item.
        index_ = index_ + 1
        ' Index and SyntaxPosition both rise by one per item from these starting values, so in
        ' this list SyntaxPosition is always Index + 3. For example, File Cache Size sits in slot
        ' 5 and takes position 8.
        nextSyntaxPosition = nextSyntaxPosition + 1
        '=======================================================================
        With myCommandItem_1
            ' Index is copied from the counter rather than written as a number, so adding or
            ' removing a block renumbers every later item without further edits.
            .Index = index_
            .DisplayName = "Scan Now"
            ' Scan Now sets neither BrowseDialogType nor ConcatenateTextValueToPrevText, so those
            ' fields keep whatever Functions.InitializeMyCommandItem gave the item.
            .Switch = "/scannow"
            ' In these lists InputControlType 2 is given to bare switches and 1 to options that
            ' take a typed value.
            .InputControlType = InputControlTypeEnum.CheckBox
            ' Scan Now alone uses group 1. The other scan settings share group 2, and the verify
            ' and offline options share group 4.
            .PermanentBgColor = alnerel.globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ' The array grows by one slot per item, and Preserve keeps the items already stored in it.
        ReDim Preserve myCommandItemCollection_1.Item(index_)
        ' The item is stored only after every field is set, because the next step reassigns
        ' myCommandItem_1 for the following item.
        myCommandItemCollection_1.Item(index_) = myCommandItem_1
        '=======================================================================
        myCommandItem_1 = Functions.InitializeMyCommandItem()
        '=======================================================================

        '=======================================================================
        index_ = index_ + 1
        ' Second item: index_ becomes 1 and the position becomes 4.
        nextSyntaxPosition = nextSyntaxPosition + 1
        '=======================================================================
        With myCommandItem_1
            .Index = index_
            .DisplayName = "Scan Once At Next Boot"
            .Switch = "/scanonce"
            .InputControlType = InputControlTypeEnum.CheckBox
            ' Scan Once At Next Boot is the first of the five items, in slots 1 to 5, that share
            ' the group 2 colour.
            .PermanentBgColor = alnerel.globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ' With index_ at 1 this resizes Item to two slots, 0 and 1. Preserve keeps Scan Now in
        ' slot 0 before this item fills slot 1.
        ReDim Preserve myCommandItemCollection_1.Item(index_)
        myCommandItemCollection_1.Item(index_) = myCommandItem_1
        '=======================================================================
        myCommandItem_1 = Functions.InitializeMyCommandItem()
        '=======================================================================

        '=======================================================================
        index_ = index_ + 1
        ' Third item: slot 2, position 5.
        nextSyntaxPosition = nextSyntaxPosition + 1
        '=======================================================================
        With myCommandItem_1
            .Index = index_
            .DisplayName = "Scan At Every Boot"
            .Switch = "/scanboot"
            ' Like the other check box items in this list, it sets a switch only, with no dialog
            ' or concatenation setting.
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = alnerel.globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve myCommandItemCollection_1.Item(index_)
        myCommandItemCollection_1.Item(index_) = myCommandItem_1
        '=======================================================================
        myCommandItem_1 = Functions.InitializeMyCommandItem()
        '=======================================================================

        '=======================================================================
        index_ = index_ + 1
        ' Fourth item: slot 3, position 6.
        nextSyntaxPosition = nextSyntaxPosition + 1
        '=======================================================================
        With myCommandItem_1
            .Index = index_
            .DisplayName = "Return Scan To Default Setting"
            .Switch = "/revert"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = alnerel.globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve myCommandItemCollection_1.Item(index_)
        myCommandItemCollection_1.Item(index_) = myCommandItem_1
        '=======================================================================
        myCommandItem_1 = Functions.InitializeMyCommandItem()
        '=======================================================================

        '=======================================================================
        index_ = index_ + 1
        ' Fifth item: slot 4, position 7.
        nextSyntaxPosition = nextSyntaxPosition + 1
        '=======================================================================
        With myCommandItem_1
            .Index = index_
            .DisplayName = "Purge File Cache"
            .Switch = "/purgecache"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = alnerel.globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve myCommandItemCollection_1.Item(index_)
        myCommandItemCollection_1.Item(index_) = myCommandItem_1
        '=======================================================================
        myCommandItem_1 = Functions.InitializeMyCommandItem()
        '=======================================================================

        '=======================================================================
        index_ = index_ + 1
        ' Sixth item: slot 5, position 8. It is the last item with the group 2 colour.
        nextSyntaxPosition = nextSyntaxPosition + 1
        '=======================================================================
        With myCommandItem_1
            .Index = index_
            .DisplayName = "File Cache Size"
            ' The switch ends in "=" so the value must follow it directly. For example, a size of
            ' 50 gives /cachesize=50.
            .Switch = "/cachesize="
            ' It is the only text item in this list that has no BrowseDialogType set.
            .InputControlType = InputControlTypeEnum.TextBox
            ' Joins the typed value onto the switch text with no space between them.
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = alnerel.globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ' Item now holds six slots, 0 to 5.
        ReDim Preserve myCommandItemCollection_1.Item(index_)
        myCommandItemCollection_1.Item(index_) = myCommandItem_1
        '=======================================================================
        myCommandItem_1 = Functions.InitializeMyCommandItem()
        '=======================================================================
        '=======================================================================
        index_ = index_ + 1
        ' Seventh item: slot 6, position 9. It opens the run of five items, slots 6 to 10, that
        ' are coloured with group 4.
        nextSyntaxPosition = nextSyntaxPosition + 1
        '=======================================================================
        With myCommandItem_1
            .Index = index_
            .DisplayName = "Verify Only"
            .Switch = "/verifyonly"
            ' Verify Only is the last check box item before help. Every later option is a text
            ' item joined to its switch.
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = alnerel.globalItemGroup_4_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve myCommandItemCollection_1.Item(index_)
        myCommandItemCollection_1.Item(index_) = myCommandItem_1
        '=======================================================================
        myCommandItem_1 = Functions.InitializeMyCommandItem()
        '=======================================================================
        '=======================================================================
        index_ = index_ + 1
        ' Eighth item: slot 7, position 10.
        nextSyntaxPosition = nextSyntaxPosition + 1
        '=======================================================================
        With myCommandItem_1
            .Index = index_
            .DisplayName = "Scan File"
            .Switch = "/scanfile="
            ' The file comes from a file-open dialog and is joined to /scanfile= in the same way
            ' as the cache size.
            .BrowseDialogType = alnerel.BrowseDialogTypeStruct.FileOpen
            .InputControlType = InputControlTypeEnum.TextBox
            ' None of the four path items in this list sets AutoQuote, unlike the path items in
            ' the takeown and tree lists.
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = alnerel.globalItemGroup_4_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve myCommandItemCollection_1.Item(index_)
        myCommandItemCollection_1.Item(index_) = myCommandItem_1
        '=======================================================================
        myCommandItem_1 = Functions.InitializeMyCommandItem()
        '=======================================================================

        '=======================================================================
        index_ = index_ + 1
        ' Ninth item: slot 8, position 11. It is set up the same way as Scan File and differs only
        ' in its name and switch.
        nextSyntaxPosition = nextSyntaxPosition + 1
        '=======================================================================
        With myCommandItem_1
            .Index = index_
            .DisplayName = "Verify File"
            .Switch = "/verifyfile="
            .BrowseDialogType = alnerel.BrowseDialogTypeStruct.FileOpen
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = alnerel.globalItemGroup_4_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve myCommandItemCollection_1.Item(index_)
        myCommandItemCollection_1.Item(index_) = myCommandItem_1
        '=======================================================================
        myCommandItem_1 = Functions.InitializeMyCommandItem()
        '=======================================================================

        '=======================================================================
        index_ = index_ + 1
        ' Tenth item: slot 9, position 12.
        nextSyntaxPosition = nextSyntaxPosition + 1
        '=======================================================================
        With myCommandItem_1
            .Index = index_
            .DisplayName = "Off line Repair Windows Directory"
            .Switch = "/offwindir="
            ' The offline options take directories, so they use the folder dialog rather than the
            ' file one.
            .BrowseDialogType = alnerel.BrowseDialogTypeStruct.Folder
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = alnerel.globalItemGroup_4_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve myCommandItemCollection_1.Item(index_)
        myCommandItemCollection_1.Item(index_) = myCommandItem_1
        '=======================================================================
        myCommandItem_1 = Functions.InitializeMyCommandItem()
        '=======================================================================

        '=======================================================================
        index_ = index_ + 1
        ' Eleventh and last option: slot 10, position 13. It matches Off line Repair Windows
        ' Directory except for its name and switch.
        nextSyntaxPosition = nextSyntaxPosition + 1
        '=======================================================================
        With myCommandItem_1
            .Index = index_
            .DisplayName = "Offline Repair Boot Directory"
            .Switch = "/offbootdir="
            .BrowseDialogType = alnerel.BrowseDialogTypeStruct.Folder
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = alnerel.globalItemGroup_4_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ' Item grows to eleven slots, 0 to 10, before help is added.
        ReDim Preserve myCommandItemCollection_1.Item(index_)
        myCommandItemCollection_1.Item(index_) = myCommandItem_1
        '=======================================================================
        Dim myCommandItem_Help As New MyCommandItem
        '=======================================================================
        '=======================================================================
        index_ = index_ + 1
        ' Help is made with New MyCommandItem rather than Functions.InitializeMyCommandItem, so
        ' fields it does not set keep the defaults that New gives rather than whatever that
        ' function would return. Here index_ becomes 11 and the position becomes 14.
        nextSyntaxPosition = nextSyntaxPosition + 1
        '=======================================================================
        With myCommandItem_Help
            .Index = index_
            ' No InputControlType is set on help, unlike every option above it.
            .DisplayName = "Help"
            .Switch = "/?"
            ' Double-clicking the help item runs it at once.
            .ExecuteOnDBLClick = True
            .PermanentBgColor = alnerel.globalHelpItemBackgroundColoR_
            ' IsHelpItem is set only on this last item, which sets it apart from the options.
            .IsHelpItem = True
            .SyntaxPosition = nextSyntaxPosition
        End With
        ' This final resize gives Item twelve slots, 0 to 11.
        ReDim Preserve myCommandItemCollection_1.Item(index_)
        ' After this store index_ is still 11, so the Count set just below from index_ + 1 is 12,
        ' equal to the array length. Setting Count before the help block would leave it at 11.
        myCommandItemCollection_1.Item(index_) = myCommandItem_Help
        '=======================================================================
        myCommandItemCollection_1.Count = index_ + 1
        '=======================================================================
        InitializeSysFileCheckerData = myCommandItemCollection_1
        '=======================================================================

    End Function

End Module
