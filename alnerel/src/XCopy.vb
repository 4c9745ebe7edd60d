''' <summary>
''' Builds the option list for a file-copy command screen: two quoted path text boxes, twenty-seven
''' switch items, an exclusion text box and a trailing help item. Each item starts as a new instance
''' and is filled in a With block. It is then appended to the Item array through ReDim Preserve,
''' with Index equal to its slot. A running helpIndex gives each item a SyntaxPosition of its slot
''' plus two, so the order of the blocks fixes both numbers. Count is set once, at the end, from the
''' last slot.
''' </summary>
Module XCopy

    Public Function InitializeXCopyData() As MyCommandItemCollection
        Dim myCommand As MyCommandItem
        Dim myCollection As New MyCommandItemCollection

        ' The collection is a leaf (IsEndOfBranch) whose data is not limited to the selected item.
        With myCollection
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 leaves no item highlighted when the list first appears.
            .CurrentlySelectedItemIndex = -1
        End With

        Dim cnt As Integer ' --> pointer to the current item in the collection
        ' helpIndex starts one below the first syntax position and is incremented before each item
        ' is filled. Source therefore gets 2, Destination 3, and so on up to 32 for the help item.
        Dim helpIndex As Integer = 1
        ' Starting at -1 lets the pre-increment in each block yield slot 0 for the first item.
        cnt = -1

        ' Taking a new item for each block keeps properties set on the previous item, such as
        ' Switch or ExclusiveList, from carrying over to this one.
        myCommand = InitializeMyCommandItem()
        cnt = cnt + 1
        helpIndex = helpIndex + 1
        With myCommand
            ' Index and the ReDim below both come from cnt, so Index always names the slot the
            ' item ends up in.
            .Index = cnt
            .DisplayName = "Source"
            ' Source is the only item marked IsRequired. It browses with FileOpen_Folder, while
            ' Destination uses FileSave_Folder.
            .BrowseDialogType = BrowseDialogTypeStruct.FileOpen_Folder
            .IsRequired = True
            .InputControlType = Declarations.InputControlTypeEnum.TextBox
            ' AutoQuote is set only on the two path items in this list.
            .AutoQuote = True
            ' Group 2 colour marks the free-text items (Source, Destination and the exclusion
            ' file), while the switch items use group 1.
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = helpIndex
        End With
        ' ReDim Preserve grows the array to cnt + 1 slots and keeps the earlier items. It must
        ' come before the assignment, or slot cnt would be out of range.
        ReDim Preserve myCollection.Item(cnt)
        myCollection.Item(cnt) = myCommand

        myCommand = InitializeMyCommandItem()
        cnt = cnt + 1
        helpIndex = helpIndex + 1
        With myCommand
            .Index = cnt
            .DisplayName = "Destination"
            ' Destination is not flagged IsRequired here, unlike Source. It sits in slot 1 with
            ' SyntaxPosition 3.
            .BrowseDialogType = BrowseDialogTypeStruct.FileSave_Folder
            .InputControlType = Declarations.InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = helpIndex
        End With
        ReDim Preserve myCollection.Item(cnt)
        myCollection.Item(cnt) = myCommand

        ' The switch items start here at slot 2 with SyntaxPosition 4.
        myCommand = InitializeMyCommandItem()
        cnt = cnt + 1
        helpIndex = helpIndex + 1
        With myCommand
            .Index = cnt
            .DisplayName = "Copy Only Files With Archive Attribute; Leave Attribute"
            .Switch = "/a"
            ' ExclusiveList names the conflicting switch followed by a hyphen: /a lists "/m-" and
            ' /m lists "/a-". The pairing is written on both sides, so renaming either switch
            ' means updating its partner's list as well.
            .ExclusiveList = "/m-"
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = helpIndex
        End With
        ReDim Preserve myCollection.Item(cnt)
        myCollection.Item(cnt) = myCommand

        myCommand = InitializeMyCommandItem()
        cnt = cnt + 1
        helpIndex = helpIndex + 1
        With myCommand
            .Index = cnt
            .DisplayName = "Copy Only Files With Archive Attribute; Turn Off Attribute"
            ' This /m item is the second half of the /a pair in slot 2 and takes slot 3 with
            ' SyntaxPosition 5.
            .Switch = "/m"
            .ExclusiveList = "/a-"
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = helpIndex
        End With
        ReDim Preserve myCollection.Item(cnt)
        myCollection.Item(cnt) = myCommand

        ' /d, in slot 4 with SyntaxPosition 6, is the only item that combines a text value with a
        ' check box.
        myCommand = InitializeMyCommandItem()
        cnt = cnt + 1
        helpIndex = helpIndex + 1
        With myCommand
            .Index = cnt
            .DisplayName = "Copy Files Changed On Or After Date (m-d-y)"
            .Switch = "/d"
            ' The colon for /d is kept in TextboxOnlySwitch, apart from Switch. /exclude: instead
            ' embeds its colon in Switch itself.
            .TextboxOnlySwitch = ":"
            .InputControlType = Declarations.InputControlTypeEnum.TextAndCheckBox
            ' ConcatenateTextValueToPrevText is set on two items: this date item and the exclusion
            ' text box.
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = helpIndex
        End With
        ReDim Preserve myCollection.Item(cnt)
        myCollection.Item(cnt) = myCommand

        ' From /p on, most items are plain check boxes that differ only in DisplayName, Switch and
        ' their place in the order.
        myCommand = InitializeMyCommandItem()
        cnt = cnt + 1
        helpIndex = helpIndex + 1
        With myCommand
            .Index = cnt
            .DisplayName = "Prompt Before Creating Each Destination File"
            .Switch = "/p"
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = helpIndex
        End With
        ReDim Preserve myCollection.Item(cnt)
        myCollection.Item(cnt) = myCommand

        ' /s (slot 6) and /e (slot 7) form the second mutually exclusive pair, using the same
        ' switch-plus-hyphen form in ExclusiveList.
        myCommand = InitializeMyCommandItem()
        cnt = cnt + 1
        helpIndex = helpIndex + 1
        With myCommand
            .Index = cnt
            .DisplayName = "Copy Directories And Subdirectories Excluding Empty Ones"
            .Switch = "/s"
            .ExclusiveList = "/e-"
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = helpIndex
        End With
        ReDim Preserve myCollection.Item(cnt)
        myCollection.Item(cnt) = myCommand

        myCommand = InitializeMyCommandItem()
        cnt = cnt + 1
        helpIndex = helpIndex + 1
        With myCommand
            .Index = cnt
            .DisplayName = "Copy Directories And Subdirectories Including Empty Ones"
            .Switch = "/e"
            ' The reverse side of the /s pair. Dropping either list string would leave the
            ' exclusion recorded on one side only.
            .ExclusiveList = "/s-"
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = helpIndex
        End With
        ReDim Preserve myCollection.Item(cnt)
        myCollection.Item(cnt) = myCommand

        ' /v takes slot 8 and SyntaxPosition 10. Adding or removing any block above shifts these
        ' numbers for every later item.
        myCommand = InitializeMyCommandItem()
        cnt = cnt + 1
        helpIndex = helpIndex + 1
        With myCommand
            .Index = cnt
            .DisplayName = "Verify Each New File"
            .Switch = "/v"
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = helpIndex
        End With
        ReDim Preserve myCollection.Item(cnt)
        myCollection.Item(cnt) = myCommand

        myCommand = InitializeMyCommandItem()
        cnt = cnt + 1
        helpIndex = helpIndex + 1
        With myCommand
            .Index = cnt
            .DisplayName = "Prompt For Keypress Before Copying"
            .Switch = "/w"
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = helpIndex
        End With
        ReDim Preserve myCollection.Item(cnt)
        myCollection.Item(cnt) = myCommand

        ' /c in slot 10 gets SyntaxPosition 12.
        myCommand = InitializeMyCommandItem()
        cnt = cnt + 1
        helpIndex = helpIndex + 1
        With myCommand
            .Index = cnt
            .DisplayName = "Continue Copying Even If Errors Occur"
            .Switch = "/c"
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = helpIndex
        End With
        ReDim Preserve myCollection.Item(cnt)
        myCollection.Item(cnt) = myCommand

        ' /i takes slot 11. Its long DisplayName is stored as is, with nothing here shortening it.
        myCommand = InitializeMyCommandItem()
        cnt = cnt + 1
        helpIndex = helpIndex + 1
        With myCommand
            .Index = cnt
            .DisplayName = "If Copying Multiple Files To Non Existent Destination, Assume Destination Is Directory"
            .Switch = "/i"
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = helpIndex
        End With
        ReDim Preserve myCollection.Item(cnt)
        myCollection.Item(cnt) = myCommand

        myCommand = InitializeMyCommandItem()
        cnt = cnt + 1
        helpIndex = helpIndex + 1
        With myCommand
            .Index = cnt
            .DisplayName = "Do not Display File Names"
            .Switch = "/q"
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = helpIndex
        End With
        ReDim Preserve myCollection.Item(cnt)
        myCollection.Item(cnt) = myCommand

        myCommand = InitializeMyCommandItem()
        cnt = cnt + 1
        helpIndex = helpIndex + 1
        With myCommand
            .Index = cnt
            .DisplayName = "Display Full Source And Destination File Names"
            .Switch = "/f"
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = helpIndex
        End With
        ReDim Preserve myCollection.Item(cnt)
        myCollection.Item(cnt) = myCommand

        ' /l sits in slot 14 with SyntaxPosition 16.
        myCommand = InitializeMyCommandItem()
        cnt = cnt + 1
        helpIndex = helpIndex + 1
        With myCommand
            .Index = cnt
            .DisplayName = "List Files To Be Copied"
            .Switch = "/l"
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = helpIndex
        End With
        ReDim Preserve myCollection.Item(cnt)
        myCollection.Item(cnt) = myCommand

        myCommand = InitializeMyCommandItem()
        cnt = cnt + 1
        helpIndex = helpIndex + 1
        With myCommand
            .Index = cnt
            .DisplayName = "Copy And Decrypt Encrypted Files"
            .Switch = "/g"
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = helpIndex
        End With
        ReDim Preserve myCollection.Item(cnt)
        myCollection.Item(cnt) = myCommand

        myCommand = InitializeMyCommandItem()
        cnt = cnt + 1
        helpIndex = helpIndex + 1
        With myCommand
            .Index = cnt
            .DisplayName = "Copy Hidden And System Files"
            .Switch = "/h"
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = helpIndex
        End With
        ReDim Preserve myCollection.Item(cnt)
        myCollection.Item(cnt) = myCommand

        ' /r takes slot 17 and SyntaxPosition 19.
        myCommand = InitializeMyCommandItem()
        cnt = cnt + 1
        helpIndex = helpIndex + 1
        With myCommand
            .Index = cnt
            .DisplayName = "Overwrite Read-only Files"
            .Switch = "/r"
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = helpIndex
        End With
        ReDim Preserve myCollection.Item(cnt)
        myCollection.Item(cnt) = myCommand

        myCommand = InitializeMyCommandItem()
        cnt = cnt + 1
        helpIndex = helpIndex + 1
        With myCommand
            .Index = cnt
            .DisplayName = "Create Directory Structure Without Copying Files"
            .Switch = "/t"
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = helpIndex
        End With
        ReDim Preserve myCollection.Item(cnt)
        myCollection.Item(cnt) = myCommand

        ' /u in slot 19 gets SyntaxPosition 21.
        myCommand = InitializeMyCommandItem()
        cnt = cnt + 1
        helpIndex = helpIndex + 1
        With myCommand
            .Index = cnt
            .DisplayName = "Copy Only Files Already Existing In Destination"
            .Switch = "/u"
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = helpIndex
        End With
        ReDim Preserve myCollection.Item(cnt)
        myCollection.Item(cnt) = myCommand

        myCommand = InitializeMyCommandItem()
        cnt = cnt + 1
        helpIndex = helpIndex + 1
        With myCommand
            .Index = cnt
            .DisplayName = "Copy Attributes"
            .Switch = "/k"
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = helpIndex
        End With
        ReDim Preserve myCollection.Item(cnt)
        myCollection.Item(cnt) = myCommand

        myCommand = InitializeMyCommandItem()
        cnt = cnt + 1
        helpIndex = helpIndex + 1
        With myCommand
            .Index = cnt
            .DisplayName = "Copy Using Generated Short Names"
            .Switch = "/n"
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = helpIndex
        End With
        ReDim Preserve myCollection.Item(cnt)
        myCollection.Item(cnt) = myCommand

        ' /o in slot 22 gets SyntaxPosition 24.
        myCommand = InitializeMyCommandItem()
        cnt = cnt + 1
        helpIndex = helpIndex + 1
        With myCommand
            .Index = cnt
            .DisplayName = "Copy File Ownership And ACL Information"
            .Switch = "/o"
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = helpIndex
        End With
        ReDim Preserve myCollection.Item(cnt)
        myCollection.Item(cnt) = myCommand

        myCommand = InitializeMyCommandItem()
        cnt = cnt + 1
        helpIndex = helpIndex + 1
        With myCommand
            .Index = cnt
            .DisplayName = "Copy File Audit Settings"
            .Switch = "/x"
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = helpIndex
        End With
        ReDim Preserve myCollection.Item(cnt)
        myCollection.Item(cnt) = myCommand

        ' /y (slot 24) and /-y (slot 25) form the third exclusive pair.
        myCommand = InitializeMyCommandItem()
        cnt = cnt + 1
        helpIndex = helpIndex + 1
        With myCommand
            .Index = cnt
            .DisplayName = "Suppress Overwrite Prompting"
            .Switch = "/y"
            ' The partner switch here itself begins with "/-", so its list entry, with the
            ' trailing hyphen added, reads "/-y-".
            .ExclusiveList = "/-y-"
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = helpIndex
        End With
        ReDim Preserve myCollection.Item(cnt)
        myCollection.Item(cnt) = myCommand

        myCommand = InitializeMyCommandItem()
        cnt = cnt + 1
        helpIndex = helpIndex + 1
        With myCommand
            .Index = cnt
            .DisplayName = "Enable Overwrite Prompting"
            .Switch = "/-y"
            ' The opposite side lists "/y-". Every ExclusiveList string in this list ends in that
            ' hyphen.
            .ExclusiveList = "/y-"
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = helpIndex
        End With
        ReDim Preserve myCollection.Item(cnt)
        myCollection.Item(cnt) = myCommand


        ' Items after the /y pair keep taking consecutive slots: /z is slot 26 with SyntaxPosition
        ' 28.
        myCommand = InitializeMyCommandItem()
        cnt = cnt + 1
        helpIndex = helpIndex + 1
        With myCommand
            .Index = cnt
            .DisplayName = "Copy Networked Files In Restartable Mode"
            .Switch = "/z"
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = helpIndex
        End With
        ReDim Preserve myCollection.Item(cnt)
        myCollection.Item(cnt) = myCommand

        myCommand = InitializeMyCommandItem()
        cnt = cnt + 1
        helpIndex = helpIndex + 1
        With myCommand
            .Index = cnt
            .DisplayName = "Copy Symbolic Link Versus Target Of Link"
            .Switch = "/b"
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = helpIndex
        End With
        ReDim Preserve myCollection.Item(cnt)
        myCollection.Item(cnt) = myCommand

        ' /j is the last switch item, in slot 28 with SyntaxPosition 30.
        myCommand = InitializeMyCommandItem()
        cnt = cnt + 1
        helpIndex = helpIndex + 1
        With myCommand
            .Index = cnt
            .DisplayName = "Copy using unbuffered I/O"
            .Switch = "/j"
            .InputControlType = Declarations.InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = helpIndex
        End With
        ReDim Preserve myCollection.Item(cnt)
        myCollection.Item(cnt) = myCommand

        ' The exclusion item takes slot 29 and SyntaxPosition 31, the last position before help.
        myCommand = InitializeMyCommandItem()
        cnt = cnt + 1
        helpIndex = helpIndex + 1
        With myCommand
            .Index = cnt
            .DisplayName = "Exclusion String Files"
            .Switch = "/exclude:"
            ' This is a text box only, with no check box. It shares group 2 colour with the paths
            ' but, unlike them, has no AutoQuote.
            .InputControlType = Declarations.InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = helpIndex
        End With
        ReDim Preserve myCollection.Item(cnt)
        myCollection.Item(cnt) = myCommand


        ' The help item is made with New directly, which gives the same new instance
        ' InitializeMyCommandItem would. It stays last, at slot 30 with SyntaxPosition 32.
        Dim myHelpItem As New MyCommandItem
        cnt = cnt + 1
        helpIndex = helpIndex + 1
        With myHelpItem
            .Index = cnt
            .DisplayName = "Help"
            ' IsHelpItem, ExecuteOnDBLClick and the help colour set this item apart from the
            ' option items above.
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = helpIndex
        End With
        ReDim Preserve myCollection.Item(cnt)
        myCollection.Item(cnt) = myHelpItem


        ' cnt is the last zero-based slot (30), so Count is 31 and matches the length of the Item
        ' array.
        myCollection.Count = cnt + 1
        Return myCollection
    End Function
End Module
