''' <summary>
''' Builds the item collection for a directory-listing command: a leading path entry, one entry per
''' switch, and a trailing help entry. Each entry describes its input as a text box, a check box or
''' a text box with a combo list. Every block follows the same steps: take a fresh item from
''' InitializeMyCommandItem, advance the local index and syntax position together, set the item's
''' fields, grow the Item array by one slot and store the item in that new last slot. The global
''' syntax counter is read once at the start, and the shared background colors are copied into each
''' item. Count is written only after the help item, so it matches the final array length of 17.
''' </summary>
Module Directory
    Public Function InitializeDirectoryData() As MyCommandItemCollection
        Dim myCommandItemCollection As New MyCommandItemCollection()
        myCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        myCommandItemCollection.IsEndOfBranch = True
        ' A selected index of -1 matches no item, because item indexes here start at 0.
        myCommandItemCollection.CurrentlySelectedItemIndex = -1

        Dim localMyCommandItem As New MyCommandItem()
        ' Index starts at -1 so the first index += 1 gives the path entry index 0. Each later
        ' block adds one, so an item's Index always equals its slot in the Item array.
        Dim index As Integer = -1
        ' The global counter is advanced once per call, and the local syntaxPosition starts from
        ' its new value. Each item then adds one before use, so if the global was 4 before the
        ' call it becomes 5, the path entry gets 6 and the help entry gets 22.
        globalNextSyntaxPosition_ += 1
        Dim syntaxPosition As Integer = globalNextSyntaxPosition_

        '----------------------------------------------------
        '----Populate DIR Drive, Path, File Name -----------
        '----------------------------------------------------
        localMyCommandItem = InitializeMyCommandItem()
        ' Index and syntaxPosition are bumped together at the top of every block. SyntaxPosition
        ' therefore stays at Index plus the updated global value plus one for every item in this
        ' collection.
        index += 1
        syntaxPosition += 1
        '=====================================================
        localMyCommandItem.Index = index
        ' The path entry is the only block here that never assigns a Switch.
        localMyCommandItem.DisplayName = "drive:/path/file name"
        localMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ' Of all the entries in this collection, only this one sets a BrowseDialogType.
        localMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen_Folder
        ' AutoQuote is set on this entry and on /a:, /o: and /t:, the only other entries that take
        ' typed text. Check-box entries leave it at whatever InitializeMyCommandItem gave.
        localMyCommandItem.AutoQuote = True
        '-----------------
        localMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' With the blocks in their current order, positions rise by one per block, so items carry
        ' increasing SyntaxPosition values in the order they are added.
        localMyCommandItem.SyntaxPosition = syntaxPosition
        '---------------------------------------
        ReDim Preserve myCommandItemCollection.Item(index)
        ' ReDim Preserve keeps the earlier items and makes index the new upper bound, so after
        ' each store the array holds exactly index+1 items. The resize must come before this
        ' assignment, or the store to slot index would fall outside the array.
        myCommandItemCollection.Item(index) = localMyCommandItem

        '----------------------------------------------------
        '----Populate /a: Attributes -----------------------
        '----------------------------------------------------
        localMyCommandItem = InitializeMyCommandItem()
        index += 1
        syntaxPosition += 1
        '=====================================================
        localMyCommandItem.Index = index
        localMyCommandItem.DisplayName = "Display files with specified attribute(s)"
        ' This Switch ends with a colon. Each entry here whose Switch ends that way (/a:, /o:,
        ' /t:) also sets ConcatenateTextValueToPrevText, while the plain check-box switches do
        ' not.
        localMyCommandItem.Switch = "/a:"
        localMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        localMyCommandItem.AutoQuote = True
        localMyCommandItem.ConcatenateTextValueToPrevText = True
        '-----------------
        localMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = syntaxPosition
        '---------------------------------------
        ReDim Preserve myCommandItemCollection.Item(index)
        myCommandItemCollection.Item(index) = localMyCommandItem

        '----------------------------------------------------
        '----Populate /b Use bare format -------------------
        '----------------------------------------------------
        localMyCommandItem = InitializeMyCommandItem()
        index += 1
        syntaxPosition += 1
        '=====================================================
        localMyCommandItem.Index = index
        localMyCommandItem.DisplayName = "Use bare format (No heading information or summary)"
        localMyCommandItem.Switch = "/b"
        ' ExclusiveList names other switches, each followed by a dash. /b lists /d and /w, /d
        ' lists /w and /b, and /w lists /b and /d, so these three name one another. A switch
        ' joining this set needs adding to all three strings in the same form.
        localMyCommandItem.ExclusiveList = "/d-/w-"
        localMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        '-----------------
        localMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = syntaxPosition
        '---------------------------------------
        ReDim Preserve myCommandItemCollection.Item(index)
        myCommandItemCollection.Item(index) = localMyCommandItem

        '----------------------------------------------------
        '----Populate /c Use thousand separator in file size
        '----------------------------------------------------
        localMyCommandItem = InitializeMyCommandItem()
        index += 1
        syntaxPosition += 1
        '=====================================================
        localMyCommandItem.Index = index
        localMyCommandItem.DisplayName = "Display thousand separator in file sizes"
        localMyCommandItem.Switch = "/c"
        localMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        '-----------------
        localMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = syntaxPosition
        '---------------------------------------
        ReDim Preserve myCommandItemCollection.Item(index)
        myCommandItemCollection.Item(index) = localMyCommandItem

        '----------------------------------------------------
        '----Populate /D Use wide list sorted by column ----
        '----------------------------------------------------
        localMyCommandItem = InitializeMyCommandItem()
        index += 1
        syntaxPosition += 1
        '=====================================================
        localMyCommandItem.Index = index
        localMyCommandItem.DisplayName = "use wide list sorted by column"
        localMyCommandItem.Switch = "/d"
        localMyCommandItem.ExclusiveList = "/w-/b-"
        localMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        '-----------------
        localMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = syntaxPosition
        '---------------------------------------
        ReDim Preserve myCommandItemCollection.Item(index)
        myCommandItemCollection.Item(index) = localMyCommandItem

        '----------------------------------------------------
        '----Populate /L Use lowercase --------------
        '----------------------------------------------------
        localMyCommandItem = InitializeMyCommandItem()
        index += 1
        syntaxPosition += 1
        '=====================================================
        localMyCommandItem.Index = index
        localMyCommandItem.DisplayName = "use lower case"
        localMyCommandItem.Switch = "/l"
        localMyCommandItem.ExclusiveList = "-w-"
        localMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        '-----------------
        localMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = syntaxPosition
        '---------------------------------------
        ReDim Preserve myCommandItemCollection.Item(index)
        myCommandItemCollection.Item(index) = localMyCommandItem

        '----------------------------------------------------
        '----Populate /N New long list format -------------
        '----------------------------------------------------
        localMyCommandItem = InitializeMyCommandItem()
        index += 1
        syntaxPosition += 1
        '=====================================================
        localMyCommandItem.Index = index
        localMyCommandItem.DisplayName = "use New long list format"
        localMyCommandItem.Switch = "/n"
        ' /n lists only /w, and the /w entry does not list /n, so this pairing appears on one side
        ' only.
        localMyCommandItem.ExclusiveList = "/w-"
        localMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        '-----------------
        localMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = syntaxPosition
        '---------------------------------------
        ReDim Preserve myCommandItemCollection.Item(index)
        myCommandItemCollection.Item(index) = localMyCommandItem

        '----------------------------------------------------
        '----Populate /O:n  sort order of list -----------
        '----------------------------------------------------
        localMyCommandItem = InitializeMyCommandItem()
        index += 1
        syntaxPosition += 1
        '=====================================================
        localMyCommandItem.Index = index
        localMyCommandItem.DisplayName = "List by files in sorted order"
        localMyCommandItem.Switch = "/o:"
        ' This entry's choices come from ComboBoxItems, filled below. Each combo entry pairs a
        ' display text with a one-letter value: n, s, e, d or g here.
        localMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        localMyCommandItem.AutoQuote = True
        '---------
        IncrementComboIndex(True, True)
        SetComboBoxData(localMyCommandItem.ComboBoxItems, "  By name (alphabetic)", "n", IncrementComboIndex(False, False))
        SetComboBoxData(localMyCommandItem.ComboBoxItems, "  By size (smallest first)", "s", IncrementComboIndex(False, False))
        SetComboBoxData(localMyCommandItem.ComboBoxItems, "  By extension (alphabetic)  ", "e", IncrementComboIndex(False, False))
        SetComboBoxData(localMyCommandItem.ComboBoxItems, " By date/time (oldest first)", "d", IncrementComboIndex(False, False))
        SetComboBoxData(localMyCommandItem.ComboBoxItems, " Group directories first", "g", IncrementComboIndex(False, False))
        '-----------------
        localMyCommandItem.ConcatenateTextValueToPrevText = True
        localMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = syntaxPosition
        '---------------------------------------
        ReDim Preserve myCommandItemCollection.Item(index)
        myCommandItemCollection.Item(index) = localMyCommandItem

        '----------------------------------------------------
        '----Populate /P Pause after each screenful of info
        '----------------------------------------------------
        localMyCommandItem = InitializeMyCommandItem()
        index += 1
        syntaxPosition += 1
        '=====================================================
        localMyCommandItem.Index = index
        localMyCommandItem.DisplayName = "Pause after each screenful of information"
        ' Plain check-box switches such as /p set only display name, switch, control type, color
        ' and position, and assign no ExclusiveList.
        localMyCommandItem.Switch = "/p"
        localMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        '-----------------
        localMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = syntaxPosition
        '---------------------------------------
        ReDim Preserve myCommandItemCollection.Item(index)
        myCommandItemCollection.Item(index) = localMyCommandItem

        '----------------------------------------------------
        '----Populate /Q Display file owner -----------
        '----------------------------------------------------
        localMyCommandItem = InitializeMyCommandItem()
        index += 1
        syntaxPosition += 1
        '=====================================================
        localMyCommandItem.Index = index
        localMyCommandItem.DisplayName = "Display file owner"
        localMyCommandItem.Switch = "/q"
        localMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        '-----------------
        localMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = syntaxPosition
        '---------------------------------------
        ReDim Preserve myCommandItemCollection.Item(index)
        myCommandItemCollection.Item(index) = localMyCommandItem

        '----------------------------------------------------
        '----Populate /R Display Alternate data streams --
        '----------------------------------------------------
        localMyCommandItem = InitializeMyCommandItem()
        index += 1
        syntaxPosition += 1
        '=====================================================
        localMyCommandItem.Index = index
        localMyCommandItem.DisplayName = "Display alternate data streams of files"
        localMyCommandItem.Switch = "/r"
        localMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        '-----------------
        localMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = syntaxPosition
        '---------------------------------------
        ReDim Preserve myCommandItemCollection.Item(index)
        myCommandItemCollection.Item(index) = localMyCommandItem

        '----------------------------------------------------
        '----Populate /S Display all sub-dir names --------
        '----------------------------------------------------
        localMyCommandItem = InitializeMyCommandItem()
        index += 1
        syntaxPosition += 1
        '=====================================================
        localMyCommandItem.Index = index
        localMyCommandItem.DisplayName = "Displays files in specified directory and all sub-directories"
        localMyCommandItem.Switch = "/s"
        localMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        '-----------------
        localMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = syntaxPosition
        '---------------------------------------
        ReDim Preserve myCommandItemCollection.Item(index)
        myCommandItemCollection.Item(index) = localMyCommandItem

        '----------------------------------------------------
        '----Populate /T:n  specifies time fld displayed ---
        '----------------------------------------------------
        localMyCommandItem = InitializeMyCommandItem()
        index += 1
        syntaxPosition += 1
        '=====================================================
        localMyCommandItem.Index = index
        localMyCommandItem.DisplayName = "time field displayed or used for sorting"
        localMyCommandItem.Switch = "/t:"
        localMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        localMyCommandItem.AutoQuote = True
        '---------
        IncrementComboIndex(True, True)
        SetComboBoxData(localMyCommandItem.ComboBoxItems, "  Creation", "c", IncrementComboIndex(False, False))
        SetComboBoxData(localMyCommandItem.ComboBoxItems, "  Last Access", "a", IncrementComboIndex(False, False))
        SetComboBoxData(localMyCommandItem.ComboBoxItems, "  Last Written", "w", IncrementComboIndex(False, False))
        '-----------------
        localMyCommandItem.ConcatenateTextValueToPrevText = True
        localMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = syntaxPosition
        '---------------------------------------
        ReDim Preserve myCommandItemCollection.Item(index)
        myCommandItemCollection.Item(index) = localMyCommandItem

        '----------------------------------------------------
        '----Populate /W Use wide list format --------------
        '----------------------------------------------------
        localMyCommandItem = InitializeMyCommandItem()
        index += 1
        syntaxPosition += 1
        '=====================================================
        localMyCommandItem.Index = index
        localMyCommandItem.DisplayName = "Use wide list format"
        localMyCommandItem.Switch = "/w"
        ' /w names /b and /d, closing the three-way set described at the /b entry.
        localMyCommandItem.ExclusiveList = "/b-/d-"
        localMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        '-----------------
        localMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = syntaxPosition
        '---------------------------------------
        ReDim Preserve myCommandItemCollection.Item(index)
        myCommandItemCollection.Item(index) = localMyCommandItem

        '----------------------------------------------------
        '----Populate /X Disp. short names for non-8dot3 -
        '----------------------------------------------------
        localMyCommandItem = InitializeMyCommandItem()
        index += 1
        syntaxPosition += 1
        '=====================================================
        localMyCommandItem.Index = index
        localMyCommandItem.DisplayName = "display short names generated for non-8dot3 file names"
        localMyCommandItem.Switch = "/x"
        localMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        '-----------------
        localMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = syntaxPosition
        '---------------------------------------
        ReDim Preserve myCommandItemCollection.Item(index)
        myCommandItemCollection.Item(index) = localMyCommandItem

        '----------------------------------------------------
        '----Populate /4 Disp.four digit years ------------
        '----------------------------------------------------
        localMyCommandItem = InitializeMyCommandItem()
        index += 1
        syntaxPosition += 1
        '=====================================================
        localMyCommandItem.Index = index
        localMyCommandItem.DisplayName = "Display four digit years"
        ' /4 is the last switch entry. After it, index is 15, leaving 16 for the help item.
        localMyCommandItem.Switch = "/4"
        localMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        '-----------------
        localMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = syntaxPosition
        '---------------------------------------
        ReDim Preserve myCommandItemCollection.Item(index)
        myCommandItemCollection.Item(index) = localMyCommandItem

        '----------------------------------------------------
        '----Help Item --------------------------------------
        '----------------------------------------------------
        Dim helpItem As New MyCommandItem()
        ' The help item is built with New rather than InitializeMyCommandItem, so only the fields
        ' set below differ from MyCommandItem's own defaults. It sets IsHelpItem,
        ' ExecuteOnDBLClick and the help background color instead of an input control type.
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
        ReDim Preserve myCommandItemCollection.Item(index)
        myCommandItemCollection.Item(index) = helpItem
        ' Count is set only here, after the last store, so it equals the array length: 16 entries
        ' plus help leave index at 16 and Count at 17. An item appended after this line would not
        ' be counted.
        myCommandItemCollection.Count = index + 1
        Return myCommandItemCollection
    End Function
End Module
