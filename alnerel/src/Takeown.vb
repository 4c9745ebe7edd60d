''' <summary>
''' Builds and returns the takeown option list using the same append pattern as the other builders:
''' raise index_ and nextSyntaxPosition, fill one MyCommandItem, grow Item with ReDim Preserve, then
''' store it. The text items differ from one another through BrowseDialogType, IsPassword,
''' IsRequired and AutoQuote, while the check box items set only a switch and a colour. Help is
''' appended last, and Count is set from the final index, so it equals the array length.
''' </summary>
Module Takeown

    ''' <summary>
    ''' Builds the takeown option list: eight options plus help in slots 0 to 8, with Count = 9.
    ''' </summary>
    Public Function InitializeTakeownData() As MyCommandItemCollection

        ' The header values match the other list builders shown here; only the items differ.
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
        ' Positions start from 1 here, so the items take positions 2 to 10, with help last.
        Dim nextSyntaxPosition As Integer = 1
        '=======================================================================
        myCommandItem_1 = Functions.InitializeMyCommandItem()
        ' From these starting values SyntaxPosition is always Index + 2 in this list. System takes
        ' slot 0 and position 2, and help ends at slot 8 and position 10.
        index_ = index_ + 1
        nextSyntaxPosition = nextSyntaxPosition + 1
        With myCommandItem_1
            .Index = index_
            .DisplayName = "System"
            .Switch = "/s"
            ' /s takes a typed value (type 1), unlike the bare switches /a, /r and /skipsl.
            .InputControlType = InputControlTypeEnum.TextBox
            ' All eight options share the group 2 colour; this list uses no other group colour.
            .PermanentBgColor = alnerel.globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ' Each ReDim Preserve grows Item to index_ + 1 slots while keeping the earlier items. Here
        ' that is a single slot.
        ReDim Preserve myCommandItemCollection_1.Item(index_)
        myCommandItemCollection_1.Item(index_) = myCommandItem_1
        '=======================================================================
        myCommandItem_1 = Functions.InitializeMyCommandItem()
        '=======================================================================

        '=======================================================================
        index_ = index_ + 1
        ' Second item: slot 1, position 3.
        nextSyntaxPosition = nextSyntaxPosition + 1
        With myCommandItem_1
            .Index = index_
            .DisplayName = "[Domain\]User"
            .Switch = "/u"
            ' The user name is picked from the Users browse dialog.
            .BrowseDialogType = alnerel.BrowseDialogTypeStruct.Users
            ' It pairs a text input with the Users dialog. No other item in this list uses that
            ' dialog.
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = alnerel.globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve myCommandItemCollection_1.Item(index_)
        ' The array slot and Index stay equal because both come from the same index_ value.
        myCommandItemCollection_1.Item(index_) = myCommandItem_1
        '=======================================================================
        myCommandItem_1 = Functions.InitializeMyCommandItem()
        '=======================================================================

        '=======================================================================
        index_ = index_ + 1
        ' Third item: slot 2, position 4.
        nextSyntaxPosition = nextSyntaxPosition + 1
        With myCommandItem_1
            .Index = index_
            .DisplayName = "Password"
            .Switch = "/p"
            ' IsPassword marks this typed value as a password. It still uses the same text input
            ' type 1 as the other valued options.
            .IsPassword = True
            ' No BrowseDialogType or AutoQuote is set here, so both keep what
            ' Functions.InitializeMyCommandItem gave the item.
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = alnerel.globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ReDim Preserve myCommandItemCollection_1.Item(index_)
        ' After this store Item holds three slots, 0 to 2.
        myCommandItemCollection_1.Item(index_) = myCommandItem_1
        '=======================================================================
        myCommandItem_1 = Functions.InitializeMyCommandItem()
        '=======================================================================

        '=======================================================================
        index_ = index_ + 1
        ' Fourth item: slot 3, position 5.
        nextSyntaxPosition = nextSyntaxPosition + 1
        '=======================================================================
        With myCommandItem_1
            .Index = index_
            .DisplayName = "File Name"
            .Switch = "/f"
            ' FileOpen_Folder lets the target be either a file or a folder.
            .BrowseDialogType = alnerel.BrowseDialogTypeStruct.FileOpen_Folder
            ' This is the only item in this list marked IsRequired.
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.TextBox
            ' AutoQuote is set on the path and on the /d answer, so each typed value is kept as
            ' one argument even if it contains spaces.
            .AutoQuote = True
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
        ' Fifth item: slot 4, position 6. From here /a, /r and /skipsl are check box items, while
        ' /d, which sits among them, takes text.
        nextSyntaxPosition = nextSyntaxPosition + 1
        With myCommandItem_1
            .Index = index_
            .DisplayName = "Give Ownership To Administrators"
            .Switch = "/a"
            ' As a check box it sets no dialog and no AutoQuote; only its switch and colour are
            ' given.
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
        ' Sixth item: slot 5, position 7.
        nextSyntaxPosition = nextSyntaxPosition + 1
        With myCommandItem_1
            .Index = index_
            .DisplayName = "Recurse Directory And All Subdirectories"
            .Switch = "/r"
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
        ' Seventh item: slot 6, position 8.
        nextSyntaxPosition = nextSyntaxPosition + 1
        With myCommandItem_1
            .Index = index_
            .DisplayName = "Default Answer If User Lacks List Folder Permission"
            ' Although it sits among check box items, /d is a text item with AutoQuote, like File
            ' Name.
            .Switch = "/d"
            ' /d takes a typed value rather than acting as a bare switch.
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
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
        ' Eighth and last option: slot 7, position 9.
        nextSyntaxPosition = nextSyntaxPosition + 1
        With myCommandItem_1
            .Index = index_
            .DisplayName = "do not follow symbolic links"
            .Switch = "/skipsl"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = alnerel.globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = nextSyntaxPosition
        End With
        ' Item now holds eight slots, 0 to 7, before help.
        ReDim Preserve myCommandItemCollection_1.Item(index_)
        myCommandItemCollection_1.Item(index_) = myCommandItem_1
        '=======================================================================
        Dim myCommandItem_Help As New MyCommandItem
        '=======================================================================

        '=======================================================================
        index_ = index_ + 1
        ' Help is built from New MyCommandItem instead of Functions.InitializeMyCommandItem, so
        ' its unset fields keep the defaults that New gives. It lands in slot 8 at position 10.
        nextSyntaxPosition = nextSyntaxPosition + 1
        '=======================================================================
        With myCommandItem_Help
            .Index = index_
            .DisplayName = "Help"
            ' Help uses /? to match the slash style of the other switches.
            .Switch = "/?"
            ' No InputControlType is set on help, unlike each option above it.
            .ExecuteOnDBLClick = True
            .PermanentBgColor = alnerel.globalHelpItemBackgroundColoR_
            ' IsHelpItem is set only on this final item.
            .IsHelpItem = True
            .SyntaxPosition = nextSyntaxPosition
        End With
        ' The last resize gives Item nine slots, 0 to 8.
        ReDim Preserve myCommandItemCollection_1.Item(index_)
        ' index_ is 8 after this store, so the Count set below from index_ + 1 is 9, equal to the
        ' array length.
        myCommandItemCollection_1.Item(index_) = myCommandItem_Help
        '=======================================================================
        myCommandItemCollection_1.Count = index_ + 1
        '=======================================================================
        InitializeTakeownData = myCommandItemCollection_1
        '=======================================================================

    End Function

End Module
