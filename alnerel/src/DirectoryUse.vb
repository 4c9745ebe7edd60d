''' <summary>
''' Builds the option list for the disk usage tool, in display order.
''' </summary>
Module DirectoryUse
    ''' <summary>
    ''' Returns 13 entries (indices 0 to 12), with help last. This list does not read or change the
    ''' shared syntax position counter.
    ''' </summary>
    Public Function InitializeDirectoryUseData() As MyCommandItemCollection
        ' A new collection is built on each call. Nothing is cached between calls, and the shared
        ' syntax position counter used by the directory list is never touched.
        Dim myCommandItemCollection As New MyCommandItemCollection()
        ' These two flags match the directory and encrypted-file lists. That gives all three
        ' collections the same collection-level behaviour, and only their entries differ.
        myCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        myCommandItemCollection.IsEndOfBranch = True
        ' A start of -1 means no entry is selected, because every stored entry gets an Index of 0
        ' or more.
        myCommandItemCollection.CurrentlySelectedItemIndex = -1

        ' This first New instance is replaced by InitializeMyCommandItem before it is ever filled,
        ' so each entry below starts from that function's result rather than from a bare object.
        Dim localMyCommandItem As New MyCommandItem()
        ' Each block increments before use, so the first entry lands in slot 0 and the help entry
        ' in slot 12. Every entry's Index equals its array slot.
        Dim index As Integer = -1
        ' This is a fixed start: the first entry gets position 3 and the help entry gets 15,
        ' whatever other lists have used.
        Dim syntaxPosition As Integer = 2
        '----------------------------------------------------------
        '----Include Sub-directories In Output
        '----------------------------------------------------------
        localMyCommandItem = InitializeMyCommandItem()
        ' Index and syntaxPosition advance in lockstep, so SyntaxPosition always equals Index + 3
        ' in this list. For example, /s gets 0 and 3, and help gets 12 and 15. Inserting a block
        ' shifts both values for every later entry.
        index += 1
        syntaxPosition += 1
        '=====================================================
        localMyCommandItem.Index = index
        localMyCommandItem.DisplayName = "Include Sub-directories In Output"
        localMyCommandItem.Switch = "/s"
        ' This is a plain on/off entry. It has no combo items and no text value, so only the
        ' switch itself is contributed when it is checked.
        localMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        ' /s and /v name each other as exclusive. Change both lists together.
        localMyCommandItem.ExclusiveList = "/v-"
        '-----------------
        localMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' The position comes from the local counter only. Other lists that are built before or
        ' after this one cannot change it.
        localMyCommandItem.SyntaxPosition = syntaxPosition
        '---------------------------------------
        ReDim Preserve myCommandItemCollection.Item(index)
        ' The ReDim Preserve just above grew the array to index + 1 slots and kept the earlier
        ' entries. A ReDim without Preserve would discard entries 0 to index - 1 and leave only
        ' this one.
        myCommandItemCollection.Item(index) = localMyCommandItem

        '----------------------------------------------------
        '----Output Progress Reports For Sub-directories ----
        '----------------------------------------------------
        localMyCommandItem = InitializeMyCommandItem()
        index += 1
        syntaxPosition += 1
        '=====================================================
        localMyCommandItem.Index = index
        localMyCommandItem.DisplayName = "Output Progress Reports While Scanning Sub-directories"
        localMyCommandItem.Switch = "/v"
        localMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        ' This uses the same switch-then-dash form as the directory list's exclusions. Checking /v
        ' is expected to clear /s, and the /s entry above names /v the same way.
        localMyCommandItem.ExclusiveList = "/s-"
        '-----------------
        localMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = syntaxPosition
        '---------------------------------------
        ReDim Preserve myCommandItemCollection.Item(index)
        myCommandItemCollection.Item(index) = localMyCommandItem

        '----------------------------------------------------
        '----Disk Usage Display Size       -----
        '----------------------------------------------------
        localMyCommandItem = InitializeMyCommandItem()
        ' This is the third slot, index 2, at syntax position 5.
        index += 1
        syntaxPosition += 1
        '=====================================================
        localMyCommandItem.Index = index
        localMyCommandItem.DisplayName = "Disk Usage Display Size"
        ' This entry has no Switch of its own. Each choice carries a whole switch (/b, /k or /m),
        ' and the chosen one supplies the switch text.
        localMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' ReDim to upper bound 2 gives three slots, and Count is set to match by hand. Adding a
        ' choice means raising both values.
        ReDim localMyCommandItem.ComboBoxItems.Item(2)
        localMyCommandItem.ComboBoxItems.Count = 3
        ' The slots are filled by fixed position rather than through SetComboBoxData and
        ' IncrementComboIndex, as in the directory list. The shared combo counter therefore does
        ' not move while this list is built.
        localMyCommandItem.ComboBoxItems.Item(0).DisplayName = "Bytes"
        ' Each choice stores its text under Switch rather than as a value, unlike the directory
        ' list's sort and time choices, which pair a label with a bare letter.
        localMyCommandItem.ComboBoxItems.Item(0).Switch = "/b"
        localMyCommandItem.ComboBoxItems.Item(1).DisplayName = "Kilobytes"
        localMyCommandItem.ComboBoxItems.Item(1).Switch = "/k"
        localMyCommandItem.ComboBoxItems.Item(2).DisplayName = "Megabytes"
        localMyCommandItem.ComboBoxItems.Item(2).Switch = "/m"
        ' The chosen value is itself a switch, so it takes the switch colour.
        localMyCommandItem.ForceTextValueColorToSwitchColor = True
        '-----------------
        localMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = syntaxPosition
        '---------------------------------------
        ReDim Preserve myCommandItemCollection.Item(index)
        myCommandItemCollection.Item(index) = localMyCommandItem

        '----------------------------------------------------
        '----Use Compressed Size Instead Of Apparent Size --
        '----------------------------------------------------
        localMyCommandItem = InitializeMyCommandItem()
        index += 1
        syntaxPosition += 1
        '=====================================================
        localMyCommandItem.Index = index
        localMyCommandItem.DisplayName = "Use Compressed Size Instead Of Apparent Size"
        ' /c has no exclusion list and no dependency string, so it can be combined freely with any
        ' other entry here.
        localMyCommandItem.Switch = "/c"
        localMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        '-----------------
        localMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = syntaxPosition
        '---------------------------------------
        ReDim Preserve myCommandItemCollection.Item(index)
        myCommandItemCollection.Item(index) = localMyCommandItem


        '----------------------------------------------------
        '----Use Thousand Separator When Displaying Sizes --
        '----------------------------------------------------
        localMyCommandItem = InitializeMyCommandItem()
        index += 1
        syntaxPosition += 1
        '=====================================================
        localMyCommandItem.Index = index
        localMyCommandItem.DisplayName = "Use Thousand Separator When Displaying Sizes"
        ' The switch text is slash followed by a comma, taken literally. It is the only switch in
        ' this list that is not a letter or an asterisk.
        localMyCommandItem.Switch = "/,"
        localMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        '-----------------
        localMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = syntaxPosition
        '---------------------------------------
        ReDim Preserve myCommandItemCollection.Item(index)
        myCommandItemCollection.Item(index) = localMyCommandItem

        '----------------------------------------------------
        '----Mark Directories Exceeding This Size With:!  --
        '----------------------------------------------------
        localMyCommandItem = InitializeMyCommandItem()
        index += 1
        syntaxPosition += 1
        '=====================================================
        localMyCommandItem.Index = index
        localMyCommandItem.DisplayName = "Mark Directories Exceeding This Size With:!"
        ' /q: takes a typed value that is joined to the switch. The five entries after /l depend
        ' on it through their policy strings.
        localMyCommandItem.Switch = "/q:"
        ' Unlike the colon switches /a:, /o: and /t: in the directory list, this one does not set
        ' AutoQuote, so its typed value is not marked for quoting.
        localMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ' Without this flag the typed size would not be marked to join directly onto "/q:", unlike
        ' the other colon switches in these lists.
        localMyCommandItem.ConcatenateTextValueToPrevText = True
        '-----------------
        localMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = syntaxPosition
        '---------------------------------------
        ReDim Preserve myCommandItemCollection.Item(index)
        myCommandItemCollection.Item(index) = localMyCommandItem

        '----------------------------------------------------
        '----Output Overflows To Logfile (.\DIRUSE.LOG)   --
        '----------------------------------------------------
        localMyCommandItem = InitializeMyCommandItem()
        index += 1
        syntaxPosition += 1
        '=====================================================
        localMyCommandItem.Index = index
        localMyCommandItem.DisplayName = "Output Overflows To Logfile (.\DIRUSE.LOG)"
        localMyCommandItem.Switch = "/l"
        localMyCommandItem.DependencyPolicies = "/q:^14~24"
        localMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        '-----------------
        localMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = syntaxPosition
        '---------------------------------------
        ReDim Preserve myCommandItemCollection.Item(index)
        myCommandItemCollection.Item(index) = localMyCommandItem

        '----------------------------------------------------
        '----Generate Alert If Specified Size Are Exceeded --
        '----------------------------------------------------
        localMyCommandItem = InitializeMyCommandItem()
        index += 1
        syntaxPosition += 1
        '=====================================================
        localMyCommandItem.Index = index
        localMyCommandItem.DisplayName = "Generate Alert If Specified Size Are Exceeded"
        ' This /a is a separate checkbox in a separate collection, unrelated to the /a: attribute
        ' entry in the directory list. The two lists never share entries.
        localMyCommandItem.Switch = "/a"
        localMyCommandItem.DependencyPolicies = "/q:^14~24"
        localMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        '-----------------
        localMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = syntaxPosition
        '---------------------------------------
        ReDim Preserve myCommandItemCollection.Item(index)
        myCommandItemCollection.Item(index) = localMyCommandItem

        '----------------------------------------------------
        '----Display Only Directories Exceeding Specified Size 
        '----------------------------------------------------
        localMyCommandItem = InitializeMyCommandItem()
        index += 1
        syntaxPosition += 1
        '=====================================================
        localMyCommandItem.Index = index
        localMyCommandItem.DisplayName = "Display Only Directories Exceeding Specified Size"
        ' This /d has no exclusion list here, unlike the /d in the directory list, which excludes
        ' /w and /b.
        localMyCommandItem.Switch = "/d"
        localMyCommandItem.DependencyPolicies = "/q:^14~24"
        localMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        '-----------------
        localMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = syntaxPosition
        '---------------------------------------
        ReDim Preserve myCommandItemCollection.Item(index)
        myCommandItemCollection.Item(index) = localMyCommandItem

        '----------------------------------------------------
        '----No Sub-directory Checking For Specified Size Overflow 
        '----------------------------------------------------
        localMyCommandItem = InitializeMyCommandItem()
        index += 1
        syntaxPosition += 1
        '=====================================================
        localMyCommandItem.Index = index
        localMyCommandItem.DisplayName = "No Sub-directory Checking For Specified Size Overflow"
        ' This /o is a checkbox with no colon or value, unlike /o: in the directory list, which
        ' takes a sort letter.
        localMyCommandItem.Switch = "/o"
        localMyCommandItem.DependencyPolicies = "/q:^14~24"
        localMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        '-----------------
        localMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = syntaxPosition
        '---------------------------------------
        ReDim Preserve myCommandItemCollection.Item(index)
        myCommandItemCollection.Item(index) = localMyCommandItem

        '----------------------------------------------------
        '----Use Top-Level Directories Residing In Specified Directory(s) 
        '----------------------------------------------------
        localMyCommandItem = InitializeMyCommandItem()
        index += 1
        syntaxPosition += 1
        '=====================================================
        localMyCommandItem.Index = index
        localMyCommandItem.DisplayName = "Use Top-Level Dirs Residing In Specified Dir(s)"
        ' The asterisk switch is the last of the five entries that depend on /q:, at index 10 and
        ' syntax position 13.
        localMyCommandItem.Switch = "/*"
        localMyCommandItem.DependencyPolicies = "/q:^14~24"
        localMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        '-----------------
        localMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = syntaxPosition
        '---------------------------------------
        ReDim Preserve myCommandItemCollection.Item(index)
        myCommandItemCollection.Item(index) = localMyCommandItem

        '----------------------------------------------------
        '----Dir(s) To Check ---
        '----------------------------------------------------
        localMyCommandItem = InitializeMyCommandItem()
        index += 1
        syntaxPosition += 1
        '=====================================================
        localMyCommandItem.Index = index
        localMyCommandItem.DisplayName = "Dir(s) To Check"
        ' This is the only required entry in this list. It has no Switch, so only the typed or
        ' browsed folder text is supplied.
        localMyCommandItem.IsRequired = True
        ' Folder limits the browse dialog to directories, whereas the directory and pattern
        ' entries in the other lists use FileOpen_Folder.
        localMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        localMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        '-----------------
        localMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' This positional entry sits at syntax position 14, just before help. A switch added after
        ' it would therefore come after the folder text in position order.
        localMyCommandItem.SyntaxPosition = syntaxPosition
        '---------------------------------------
        ReDim Preserve myCommandItemCollection.Item(index)
        myCommandItemCollection.Item(index) = localMyCommandItem


        '----------------------------------------------------
        '----Help Item --------------------------------------
        '----------------------------------------------------
        Dim helpItem As New MyCommandItem()
        ' Help is built with New rather than InitializeMyCommandItem, so it carries only the
        ' fields set below. It has no input control type, colour group or exclusions.
        index += 1
        syntaxPosition += 1
        '=====================================================
        helpItem.Index = index
        helpItem.DisplayName = "Help"
        helpItem.Switch = "/?"
        helpItem.ExecuteOnDBLClick = True
        ' The help background colour comes from a global distinct from the group colour used by
        ' all the other entries, so help stands apart in the list.
        helpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        helpItem.IsHelpItem = True
        helpItem.SyntaxPosition = syntaxPosition
        '---------------------------------------
        ReDim Preserve myCommandItemCollection.Item(index)
        ' Help is stored in the final slot, 12. New entries belong before this block, so help
        ' stays last and the Count that follows stays correct.
        myCommandItemCollection.Item(index) = helpItem
        ' Count comes from the last index: 12 gives 13.
        myCommandItemCollection.Count = index + 1
        ' The caller receives 13 slots, each filled, with Count matching the array length.
        Return myCommandItemCollection
    End Function
End Module
