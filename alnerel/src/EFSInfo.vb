''' <summary>
''' Builds the item collection for an EFS information command: nine entries (check-box switches, two
''' folder text fields and a pattern field) followed by a help entry. Unlike the directory
''' collection, the Item array is sized to 26 slots up front and each block stores into the next
''' slot without resizing. A final ReDim Preserve then trims the array to the items actually
''' written. Syntax positions start from a fixed local value rather than a global counter. The /t:
''' entry is marked ExclusiveToAll, and every other non-help entry names /t: in its ExclusiveList.
''' </summary>
Module EFSInfo
    Public Function InitializeEFSInfoData() As MyCommandItemCollection
        Dim myCommandItemCollection As New MyCommandItemCollection()
        ' The array starts with slots 0 through 25, room for 26 items. Stores go straight into it,
        ' so writing a 27th item before the trim at the end would throw IndexOutOfRangeException.
        ReDim myCommandItemCollection.Item(25)
        myCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        ' A selected index of -1 matches no item, since indexes start at 0.
        myCommandItemCollection.CurrentlySelectedItemIndex = -1
        myCommandItemCollection.IsEndOfBranch = True
        Dim localMyCommandItem As New MyCommandItem()


        '-------------------------------------------------- -----------------------------------------
        ' For Display User Information
        '---------------------------------------------------------------------------------------------
        Dim index As Integer = -1
        ' syntaxPosition starts at a fixed 1 and each block adds one before use. The first entry
        ' therefore gets 2, the help entry gets 11, and SyntaxPosition always equals Index plus 2.
        Dim syntaxPosition As Integer = 1
        localMyCommandItem = InitializeMyCommandItem()
        index += 1
        syntaxPosition += 1
        localMyCommandItem.Index = index
        localMyCommandItem.DisplayName = "Display User Information"
        ' Every entry except /t: and help lists "/t:-". The /t: entry and the other switches
        ' therefore refer to each other from both sides: here through ExclusiveList, and on /t:
        ' through ExclusiveToAll.
        localMyCommandItem.ExclusiveList = "/t:-"
        localMyCommandItem.Switch = "/u"
        localMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        localMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = syntaxPosition
        myCommandItemCollection.Item(index) = localMyCommandItem

        '-------------------------------------------------- -----------------------------------------
        ' For Display Recovery Agent Information
        '---------------------------------------------------------------------------------------------
        localMyCommandItem = InitializeMyCommandItem()
        index += 1
        syntaxPosition += 1
        localMyCommandItem.Index = index
        localMyCommandItem.DisplayName = " Display Recovery Agent Information"
        localMyCommandItem.ExclusiveList = "/t:-"
        localMyCommandItem.Switch = "/r"
        localMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        localMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = syntaxPosition
        myCommandItemCollection.Item(index) = localMyCommandItem

        '-------------------------------------------------- -----------------------------------------
        ' For Display Certificate Thumbnail Information
        '---------------------------------------------------------------------------------------------
        localMyCommandItem = InitializeMyCommandItem()
        index += 1
        syntaxPosition += 1
        localMyCommandItem.Index = index
        localMyCommandItem.DisplayName = " Display Certificate Thumbnail Information"
        localMyCommandItem.ExclusiveList = "/t:-"
        localMyCommandItem.Switch = "/c"
        localMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        localMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = syntaxPosition
        myCommandItemCollection.Item(index) = localMyCommandItem

        '-------------------------------------------------- -----------------------------------------
        ' For /i
        '---------------------------------------------------------------------------------------------
        localMyCommandItem = InitializeMyCommandItem()
        index += 1
        syntaxPosition += 1
        localMyCommandItem.Index = index
        localMyCommandItem.DisplayName = " Ignore Errors"
        localMyCommandItem.ExclusiveList = "/t:-"
        localMyCommandItem.Switch = "/i"
        localMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        localMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = syntaxPosition
        myCommandItemCollection.Item(index) = localMyCommandItem

        '-------------------------------------------------- -----------------------------------------
        ' For Display Key And Algorithm Information
        '---------------------------------------------------------------------------------------------
        localMyCommandItem = InitializeMyCommandItem()
        index += 1
        syntaxPosition += 1
        localMyCommandItem.Index = index
        localMyCommandItem.DisplayName = " Display Key And Algorithm Information"
        localMyCommandItem.ExclusiveList = "/t:-"
        localMyCommandItem.Switch = "/k"
        localMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        localMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = syntaxPosition
        myCommandItemCollection.Item(index) = localMyCommandItem

        '-------------------------------------------------- -----------------------------------------
        ' For /y
        '---------------------------------------------------------------------------------------------
        localMyCommandItem = InitializeMyCommandItem()
        index += 1
        syntaxPosition += 1
        localMyCommandItem.Index = index
        localMyCommandItem.DisplayName = " Display My Current EFS Certificate Thumbnail On Local PC"
        localMyCommandItem.ExclusiveList = "/t:-"
        localMyCommandItem.Switch = "/y"
        localMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        localMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = syntaxPosition
        myCommandItemCollection.Item(index) = localMyCommandItem

        '-------------------------------------------------- -----------------------------------------
        ' For Operate On Directory And All Sub-directories
        '---------------------------------------------------------------------------------------------
        localMyCommandItem = InitializeMyCommandItem()
        index += 1
        syntaxPosition += 1
        localMyCommandItem.Index = index
        localMyCommandItem.DisplayName = "Operate On Directory And All Sub-directories"
        ' Like /t:, this switch ends with a colon, sets ConcatenateTextValueToPrevText and
        ' AutoQuote, and uses the Folder browse dialog type.
        localMyCommandItem.Switch = "/s:"
        localMyCommandItem.ExclusiveList = "/t:-"
        localMyCommandItem.AutoQuote = True
        localMyCommandItem.ConcatenateTextValueToPrevText = True
        localMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        localMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        localMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = syntaxPosition
        myCommandItemCollection.Item(index) = localMyCommandItem

        '-------------------------------------------------- -----------------------------------------
        ' For Pattern, File Or Directory
        '---------------------------------------------------------------------------------------------
        localMyCommandItem = InitializeMyCommandItem()
        index += 1
        syntaxPosition += 1
        localMyCommandItem.Index = index
        ' This is the only entry here that never assigns a Switch. Its FileOpen_Folder browse type
        ' is the same one the directory collection gives its path entry.
        localMyCommandItem.DisplayName = "Pattern, File Or Directory"
        localMyCommandItem.ExclusiveList = "/t:-"
        localMyCommandItem.AutoQuote = True
        localMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen_Folder
        localMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        localMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = syntaxPosition
        myCommandItemCollection.Item(index) = localMyCommandItem

        '-------------------------------------------------- -----------------------------------------
        ' For /t:directory
        '---------------------------------------------------------------------------------------------
        localMyCommandItem = InitializeMyCommandItem()
        index += 1
        syntaxPosition += 1
        localMyCommandItem.Index = index
        localMyCommandItem.DisplayName = "Touch All EFS Files In Given Directory And All Sub-directories"
        localMyCommandItem.Switch = "/t:"
        localMyCommandItem.AutoQuote = True
        ' ExclusiveToAll is set only on this entry. The other entries instead list "/t:-" in their
        ' ExclusiveList.
        localMyCommandItem.ExclusiveToAll = True
        localMyCommandItem.ConcatenateTextValueToPrevText = True
        localMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        localMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        localMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = syntaxPosition
        myCommandItemCollection.Item(index) = localMyCommandItem

        '============================
        Dim helpItem As New MyCommandItem()
        ' The help item is built with New rather than InitializeMyCommandItem, so only the fields
        ' set below depart from MyCommandItem's defaults. It takes index 9 and SyntaxPosition 11.
        index += 1
        syntaxPosition += 1
        '=====================================================
        helpItem.Index = index
        helpItem.DisplayName = "Help"
        helpItem.Switch = "/?"
        helpItem.ExecuteOnDBLClick = True
        helpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        helpItem.IsHelpItem = True
        helpItem.SyntaxPosition = syntaxPosition
        '---------------------------------------
        myCommandItemCollection.Item(index) = helpItem
        ' The help item is already stored when this trim runs. ReDim Preserve shrinks the 26-slot
        ' array to index+1 = 10 slots, keeping slots 0 through 9 and dropping the unused rest.
        ' Count is then set to the same 10.
        ReDim Preserve myCommandItemCollection.Item(index)
        myCommandItemCollection.Count = index + 1

        Return myCommandItemCollection
    End Function
End Module
