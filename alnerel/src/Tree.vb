''' <summary>
''' Builds and returns the tree option list: a path entry with no switch, two check box switches and
''' a help entry, appended in the same raise, fill, grow and store pattern as the other builders.
''' Slot, Index and SyntaxPosition rise together, so reordering the blocks reorders all three. Count
''' is set from the final index after help is stored.
''' </summary>
Module Tree

    ''' <summary>
    ''' Builds the tree option list: three options plus help in slots 0 to 3, with Count = 4 and
    ''' positions 2 to 5.
    ''' </summary>
    Public Function InitializeTreeData() As MyCommandItemCollection

        ' The header values are the same as in the other list builders shown here.
        Dim myCommandItemCollection_1 As MyCommandItemCollection
        '=======================================================================
        With myCommandItemCollection_1
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With
        '=======================================================================
        Dim myCommandItem_1 As New MyCommandItem
        '=======================================================================
        Dim index_ As Integer = -1
        ' Starting at 1 makes SyntaxPosition equal Index + 2 in this list, so the path item takes
        ' position 2 even though it has no switch.
        Dim nextSyntaxPosition As Integer = 1
        '=======================================================================
        myCommandItem_1 = Functions.InitializeMyCommandItem()
        index_ = index_ + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        '======================================================================
        With myCommandItem_1
            .Index = index_
            ' No Switch is set, so this item supplies the bare drive and path argument. A folder
            ' dialog fills it, and AutoQuote keeps a path with spaces intact.
            .DisplayName = "[Drive:][Path]"
            .BrowseDialogType = alnerel.BrowseDialogTypeStruct.Folder
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            ' All three options share the group 2 colour.
            .PermanentBgColor = alnerel.globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ' Item grows to one slot, 0, which holds the path item.
        ReDim Preserve myCommandItemCollection_1.Item(index_)
        myCommandItemCollection_1.Item(index_) = myCommandItem_1
        '=======================================================================
        myCommandItem_1 = Functions.InitializeMyCommandItem()
        '=======================================================================

        '=======================================================================
        index_ = index_ + 1
        ' Second item: slot 1, position 3.
        nextSyntaxPosition = nextSyntaxPosition + 1
        '=======================================================================
        With myCommandItem_1
            .Index = index_
            .DisplayName = "Display FileNames"
            .Switch = "/f"
            ' /f and /a are bare switches with no value (type 2).
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = alnerel.globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ' Item now has two slots, 0 and 1.
        ReDim Preserve myCommandItemCollection_1.Item(index_)
        myCommandItemCollection_1.Item(index_) = myCommandItem_1
        '=======================================================================
        myCommandItem_1 = Functions.InitializeMyCommandItem()
        '=======================================================================

        '=======================================================================
        index_ = index_ + 1
        ' Third item: slot 2, position 4. It is set up the same way as /f and differs only in its
        ' name and switch.
        nextSyntaxPosition = nextSyntaxPosition + 1
        With myCommandItem_1
            .Index = index_
            .DisplayName = "Use ASCII Characters"
            .Switch = "/a"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = alnerel.globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve myCommandItemCollection_1.Item(index_)
        myCommandItemCollection_1.Item(index_) = myCommandItem_1
        '=======================================================================
        Dim myCommandItem_Help As New MyCommandItem
        '=======================================================================

        '=======================================================================
        index_ = index_ + 1
        ' Help comes from New MyCommandItem, not Functions.InitializeMyCommandItem, so fields it
        ' leaves unset keep the defaults that New gives. It takes slot 3 and position 5.
        nextSyntaxPosition = nextSyntaxPosition + 1
        '=======================================================================
        With myCommandItem_Help
            .Index = index_
            .DisplayName = "Help"
            ' Unlike the three options, help sets no InputControlType.
            .Switch = "/?"
            ' As in the other lists, double-clicking the help item runs it at once, and it has its
            ' own colour.
            .ExecuteOnDBLClick = True
            .PermanentBgColor = alnerel.globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = nextSyntaxPosition
        End With
        ' The last resize leaves Item with four slots, 0 to 3.
        ReDim Preserve myCommandItemCollection_1.Item(index_)
        ' index_ is 3 after this store, so the Count set below from index_ + 1 is 4, the array
        ' length.
        myCommandItemCollection_1.Item(index_) = myCommandItem_Help
        '=======================================================================
        myCommandItemCollection_1.Count = index_ + 1
        '=======================================================================
        InitializeTreeData = myCommandItemCollection_1
        '=======================================================================

    End Function

End Module
