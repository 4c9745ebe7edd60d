''' <summary>
''' Builds the table of robocopy arguments that the command builder works from, one MyCommandItem
''' per argument, and returns it as a MyCommandItemCollection. The single function reads the shared
''' counter globalNextSyntaxPosition_ once to pick a starting position. It then walks a fixed
''' sequence of option blocks. Each block takes an item from InitializeMyCommandItem(), sets its
''' display text, switch, input control kind, browse dialog, quoting, value joining, colour group
''' and position, and appends it to the growing Item array. Only the /copy: option gets a list of
''' choices, filled through IncrementComboIndex and SetComboBoxData before its item is stored, and
''' the collection's Count is written once, after the last item.
''' </summary>
Module RoboCopy

    ''' <summary>
    ''' Builds the full robocopy option list for the command builder. Each item's Index is its slot
    ''' in .Item, and the order of the blocks below is the order the options take in the built
    ''' command line. The 91 entries run from index 0 to 90, with help last.
    ''' </summary>
    Function InitializeRoboCopyData() As MyCommandItemCollection
        ' The collection starts with no items. Its Item array is first dimensioned by the ReDim
        ' for the source path, and this function reads no slot before that. Each later ReDim
        ' Preserve allocates a new array and copies the items already there, so the array is
        ' rebuilt once per option, 91 times in all.
        Dim msc As New MyCommandItemCollection
        ' mci is a working variable. At the start of every option block it is reassigned from
        ' InitializeMyCommandItem(), and whatever it holds once that block's fields are set is
        ' what gets written into .Item.
        Dim mci As New MyCommandItem
        ' Inside this With, .Item and .Count mean msc.Item and msc.Count. The nested With for the
        ' help item further down points the leading dot at that item for a while, and the outer
        ' meaning comes back after its End With.
        With msc
            ' -1 lies below the first index 0, so no option starts out selected.
            .ExtractDataOfSelectedItemOnly = False : .IsEndOfBranch = True : .CurrentlySelectedItemIndex = -1

            'copy and delete groups
            Dim itemIndex As Integer = -1 : globalNextSyntaxPosition_ += 1
            ' The shared counter globalNextSyntaxPosition_ is bumped once per call, on the line
            ' just above, and only its new value is read. The per-option positions then climb in
            ' the local groupIndex. Example: a counter of 10 before the call becomes 11, source
            ' path gets 12, destination 13, the file list 14 and the help item 102. A second call
            ' starts one higher.
            Dim groupIndex As Integer = globalNextSyntaxPosition_
            ' Every option below follows the same steps. It takes a new mci from
            ' InitializeMyCommandItem(), advances itemIndex and groupIndex together, sets its
            ' fields and is then stored. Keep the two increments paired so that SyntaxPosition
            ' stays start + Index + 1; dropping one shifts every later option in the command line.
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' Source, destination and the file list have no Switch, so only their position marks
            ' them. Robocopy reads the first two bare arguments as source and destination and any
            ' after them as file names, so these three must stay first and in this order.
            mci.Index = itemIndex : mci.DisplayName = "source path" : mci.InputControlType = InputControlTypeEnum.TextBox : mci.BrowseDialogType = BrowseDialogTypeStruct.Folder : mci.IsRequired = True : mci.AutoQuote = True : mci.PermanentBgColor = globalItemGroup_2_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ' Preserve keeps the items already stored, and a bare ReDim would clear them. The
            ' upper bound is itemIndex, so the array holds itemIndex + 1 items, for example 1
            ' after the first option.
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            ' Same three steps as the source path: a new item, then both counters up by one. After
            ' this line itemIndex is 1 and groupIndex is two above the bumped counter.
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' Destination copies the source item's settings field for field apart from
            ' DisplayName: required, AutoQuote, a TextBox with a folder browse dialog, and the
            ' group 2 colour.
            mci.Index = itemIndex : mci.DisplayName = "destination path" : mci.InputControlType = InputControlTypeEnum.TextBox : mci.BrowseDialogType = BrowseDialogTypeStruct.Folder : mci.IsRequired = True : mci.AutoQuote = True : mci.PermanentBgColor = globalItemGroup_2_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ' Stored at slot 1. The upper bound of .Item becomes 1, so the array now holds two
            ' items.
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            ' Third bare argument. After this line itemIndex is 2, and with the example start of
            ' 11 its position is 14.
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' Unlike the two paths, the file list sets no BrowseDialogType, so it keeps whatever
            ' InitializeMyCommandItem() gave it. It is still required and auto-quoted. It shares
            ' the group 2 colour with the two paths, and no other item in this table uses that
            ' colour.
            mci.Index = itemIndex : mci.DisplayName = "File(s) to copy (names/ wildcards)" : mci.InputControlType = InputControlTypeEnum.TextBox : mci.IsRequired = True : mci.AutoQuote = True : mci.PermanentBgColor = globalItemGroup_2_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ' This store fills slot 2, so slots 0 to 2 hold the three arguments without a switch.
            ' Every later item carries a Switch.
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            ' From here on, the copy and file selection options all take the group 3 colour.
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' Checkbox options set only Switch, control type, colour and position. None of them
            ' sets AutoQuote, IsRequired or ConcatenateTextValueToPrevText, so the switch text is
            ' all they carry.
            mci.Index = itemIndex : mci.DisplayName = "copy Sub-directories containing files" : mci.Switch = "/s" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /e differs from /s above only in also copying empty subdirectories. They are
            ' separate checkboxes, and nothing here stops both from being chosen.
            mci.Index = itemIndex : mci.DisplayName = "copy all Sub-directories" : mci.Switch = "/e" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            ' The option below is the first that takes a typed value instead of a checkbox state.
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' Robocopy wants the value right after the colon, with no space, for example /lev:1 to
            ' keep only the top level of the source tree. Every option in this list whose switch
            ' ends in ':' sets ConcatenateTextValueToPrevText.
            mci.Index = itemIndex : mci.DisplayName = "copy only top number of Levels of source directory tree" : mci.Switch = "/lev:" : mci.InputControlType = InputControlTypeEnum.TextBox : mci.AutoQuote = True : mci.ConcatenateTextValueToPrevText = True : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ' Stored at slot 5. With the example start of 11, its position is 17.
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            ' /z, /b and /zb follow as three separate checkboxes, although /zb already combines
            ' the other two modes.
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /z lets an interrupted copy of a large file resume where it stopped instead of
            ' starting over.
            mci.Index = itemIndex : mci.DisplayName = "copy files in restartable mode" : mci.Switch = "/z" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            mci.Index = itemIndex : mci.DisplayName = "copy files in Backup mode" : mci.Switch = "/b" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /zb tries restartable mode first and switches to backup mode only when access to a
            ' file is denied.
            mci.Index = itemIndex : mci.DisplayName = "use restartable mode but use Backup mode if access denied" : mci.Switch = "/zb" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /j copies without buffering, a setting aimed at very large files.
            mci.Index = itemIndex : mci.DisplayName = "copy using unbuffered I/O" : mci.Switch = "/j" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /efsraw copies encrypted files in their raw encrypted form instead of decrypting
            ' them.
            mci.Index = itemIndex : mci.DisplayName = "copy all encrypted files in EFS RAW mode" : mci.Switch = "/efsraw" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            ' This block starts the only option that fills a list of choices instead of taking
            ' free text or a checkbox state.
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' Each combobox entry supplies a single letter after /copy:, for example picking
            ' Timestamps builds /copy:t. The remaining fields for this option are set after the
            ' list is filled, before it is stored.
            mci.Index = itemIndex : mci.DisplayName = "copy flag(s)" : mci.Switch = "/copy:" : mci.InputControlType = InputControlTypeEnum.ComboBox
            'fill the combobox
            IncrementComboIndex(True, True)
            ' Each entry takes its index from its own IncrementComboIndex(False, False) call, made
            ' in the order written. The IncrementComboIndex(True, True) call above runs first,
            ' once for this list.
            SetComboBoxData(mci.ComboBoxItems, "Data", "d", IncrementComboIndex(False, False))
            ' The second entry supplies the letter a, for file attributes.
            SetComboBoxData(mci.ComboBoxItems, "Attributes", "a", IncrementComboIndex(False, False))
            SetComboBoxData(mci.ComboBoxItems, "Timestamps", "t", IncrementComboIndex(False, False))
            ' s copies the NTFS access control lists. With d, a and t it makes up the same set as
            ' the /sec checkbox further on.
            SetComboBoxData(mci.ComboBoxItems, "NTFS ACLs", "s", IncrementComboIndex(False, False))
            SetComboBoxData(mci.ComboBoxItems, "Owner info", "o", IncrementComboIndex(False, False))
            ' Last entry, u for auditing. The list holds the six letters d, a, t, s, o and u. A
            ' further flag needs one more SetComboBoxData call here, before the remaining fields
            ' are set.
            SetComboBoxData(mci.ComboBoxItems, "auditing info", "u", IncrementComboIndex(False, False))
            '** end of combo box
            mci.AutoQuote = True : mci.ConcatenateTextValueToPrevText = True : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ' The item is stored only after its list and remaining fields are in place. It goes
            ' into slot 11, and with the example start of 11 its position is 23.
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /sec is the same as /copy:dats in robocopy, so it overlaps the combobox above.
            ' Nothing here stops both from being chosen.
            mci.Index = itemIndex : mci.DisplayName = "copy files with thier Security information" : mci.Switch = "/sec" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /copyall is the same as /copy:datsou, which covers all six letters the combobox
            ' offers.
            mci.Index = itemIndex : mci.DisplayName = "copy all file information" : mci.Switch = "/copyall" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /nocopy copies no file information. It is mostly used with /purge to remove extras
            ' at the destination without copying anything.
            mci.Index = itemIndex : mci.DisplayName = "copy no file information" : mci.Switch = "/nocopy" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /secfix and /timfix in the next block apply to every file, including the ones
            ' robocopy skips because they are unchanged.
            mci.Index = itemIndex : mci.DisplayName = "fix file Security on all files (even skipped files)" : mci.Switch = "/secfix" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            mci.Index = itemIndex : mci.DisplayName = "fix file time on all files (even skipped files)" : mci.Switch = "/timfix" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /purge deletes from the destination. With the example start it sits at position 29,
            ' just before /mir at 30.
            mci.Index = itemIndex : mci.DisplayName = "delete destination files/ dirs that no longer exist in source" : mci.Switch = "/purge" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /mir already implies /e and /purge in robocopy. All three are separate checkboxes
            ' here, and nothing in this list ties them together.
            mci.Index = itemIndex : mci.DisplayName = "Mirror a directory tree" : mci.Switch = "/mir" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /mov deletes each source file once it has been copied but leaves the source
            ' directories in place. /move in the next block removes the directories too.
            mci.Index = itemIndex : mci.DisplayName = "Move files ( delete from source after copying)" : mci.Switch = "/mov" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' Both move options delete from the source. They are separate checkboxes, and this
            ' table does not link them to each other or to /mir.
            mci.Index = itemIndex : mci.DisplayName = "Move files and dirs ( delete from source after copying)" : mci.Switch = "/move" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /a+: takes attribute letters, for example /a+:r makes the copies read-only. Unlike
            ' /lev:, it does not set AutoQuote. Only the switch and ConcatenateTextValueToPrevText
            ' shape its value.
            mci.Index = itemIndex : mci.DisplayName = "add Attributes to copied files" : mci.Switch = "/a+:" : mci.InputControlType = InputControlTypeEnum.TextBox : mci.ConcatenateTextValueToPrevText = True : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /a-: removes attributes from the copies, for example /a-:h clears hidden. It is set
            ' up the same way as /a+: above.
            mci.Index = itemIndex : mci.DisplayName = "remove Attributes from copied files" : mci.Switch = "/a-:" : mci.InputControlType = InputControlTypeEnum.TextBox : mci.ConcatenateTextValueToPrevText = True : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /create builds the directory tree and zero-length files at the destination without
            ' copying any file data.
            mci.Index = itemIndex : mci.DisplayName = "Create directory tree and zero-length files only" : mci.Switch = "/create" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /fat restricts destination file names to the 8.3 form.
            mci.Index = itemIndex : mci.DisplayName = "create destination files using 8.3 FAT file names only" : mci.Switch = "/fat" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /256 turns off support for paths longer than 256 characters.
            mci.Index = itemIndex : mci.DisplayName = "turn off very long path support" : mci.Switch = "/256" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /mon: takes a count of changes. For example, /mon:5 runs again once more than five
            ' changes are seen in the source. Neither of the two monitor switches sets AutoQuote.
            mci.Index = itemIndex : mci.DisplayName = "Monitor source and re-run after a number of changes" : mci.Switch = "/mon:" : mci.InputControlType = InputControlTypeEnum.TextBox : mci.ConcatenateTextValueToPrevText = True : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' The /mot: value is a number of minutes, for example /mot:10.
            mci.Index = itemIndex : mci.DisplayName = "Monitor source and re-run after a time if changed" : mci.Switch = "/mot:" : mci.InputControlType = InputControlTypeEnum.TextBox : mci.ConcatenateTextValueToPrevText = True : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' The run-hours window is typed straight after the colon. For example, /rh:2200-0600
            ' allows copying only at night. /pf in the next block changes when that window is
            ' checked.
            mci.Index = itemIndex : mci.DisplayName = "Run Hours (hhmm-hhmm)" : mci.Switch = "/rh:" : mci.InputControlType = InputControlTypeEnum.TextBox : mci.ConcatenateTextValueToPrevText = True : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /pf has an effect only together with /rh: above, because it changes when the run
            ' hours are checked, not what they are.
            mci.Index = itemIndex : mci.DisplayName = "check run hours on Per File  basis( not per pass)" : mci.Switch = "/pf" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /ipg: takes milliseconds. For example, /ipg:50 waits 50 ms between packets to leave
            ' bandwidth free on slow lines.
            mci.Index = itemIndex : mci.DisplayName = "Inter-Packet Gap ( milliseconds)" : mci.Switch = "/ipg:" : mci.InputControlType = InputControlTypeEnum.TextBox : mci.ConcatenateTextValueToPrevText = True : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /sl copies a symbolic link as a link instead of the file or folder it points to.
            mci.Index = itemIndex : mci.DisplayName = "copy symbolic links versus the target" : mci.Switch = "/sl" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /mt is valid on its own or with a thread count, for example /mt:8. Unlike the other
            ' valued options, its ':' is held in TextboxOnlySwitch instead of ending Switch.
            mci.Index = itemIndex : mci.DisplayName = "Do multi-threaded copies" : mci.Switch = "/mt" : mci.TextboxOnlySwitch = ":" : mci.InputControlType = InputControlTypeEnum.TextBox : mci.ConcatenateTextValueToPrevText = True : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ' With no count after /mt, robocopy uses eight threads. A typed number replaces that
            ' default.
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' Unlike /copy: above, the directory flags are typed freely, for example /dcopy:dat.
            mci.Index = itemIndex : mci.DisplayName = "Directory copy flag(s) " : mci.Switch = "/dcopy:" : mci.InputControlType = InputControlTypeEnum.TextBox : mci.ConcatenateTextValueToPrevText = True : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /nodcopy copies no directory information, so it overlaps the /dcopy: text box above.
            ' Both can be filled in at once.
            mci.Index = itemIndex : mci.DisplayName = "copy no directory information" : mci.Switch = "/nodcopy" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /nooffload turns off copy offload for the run. It is the last option in the copy
            ' group, at slot 35.
            mci.Index = itemIndex : mci.DisplayName = "copy files without using Copy Offload mechanism" : mci.Switch = "/nooffload" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci

            'file selection
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' File selection keeps the group 3 colour, so the colour does not change between the
            ' copy options and these. /a copies only files with the archive attribute set and
            ' leaves the attribute as it is.
            mci.Index = itemIndex : mci.DisplayName = "copy only files with Archive attribute set" : mci.Switch = "/a" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /m also changes the source. It clears the archive attribute on each file it copies,
            ' so a second run with /m skips those files until they change again.
            mci.Index = itemIndex : mci.DisplayName = "copy only files with Archive attribute then reset it" : mci.Switch = "/m" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' These take robocopy attribute letters after the colon. For example, /ia:r keeps only
            ' read-only files and /xa:sh drops system and hidden ones.
            mci.Index = itemIndex : mci.DisplayName = "Include only files with any of these Attributes set" : mci.Switch = "/ia:" : mci.InputControlType = InputControlTypeEnum.TextBox : mci.ConcatenateTextValueToPrevText = True : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ' Neither /ia: nor /xa: sets AutoQuote. /max:, /min: and the age bounds further down
            ' do.
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            mci.Index = itemIndex : mci.DisplayName = "exclude files with any of these Attributes set" : mci.Switch = "/xa:" : mci.InputControlType = InputControlTypeEnum.TextBox : mci.ConcatenateTextValueToPrevText = True : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /xf and /xd take a space-separated list after the switch, not after a colon, so they
            ' do not set ConcatenateTextValueToPrevText.
            mci.Index = itemIndex : mci.DisplayName = "exclude Files matching these names/paths/wildcards" : mci.Switch = "/xf" : mci.InputControlType = InputControlTypeEnum.TextBox : mci.BrowseDialogType = BrowseDialogTypeStruct.FileOpen : mci.AutoQuote = True : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ' /xf gets a file-open dialog for picking names to leave out, while /xd in the next
            ' block gets a folder dialog. Both are auto-quoted.
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' Directory names are matched at any depth. For example, /xd temp bin leaves out every
            ' folder with either name, wherever it sits in the tree.
            mci.Index = itemIndex : mci.DisplayName = "exclude Directories matching these names/paths" : mci.Switch = "/xd" : mci.InputControlType = InputControlTypeEnum.TextBox : mci.BrowseDialogType = BrowseDialogTypeStruct.Folder : mci.AutoQuote = True : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /xc, /xn and /xo leave out source files that are changed, newer or older compared
            ' with the destination copy. With all three checked, only files not yet at the
            ' destination are copied.
            mci.Index = itemIndex : mci.DisplayName = "exclude Changed files" : mci.Switch = "/xc" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            mci.Index = itemIndex : mci.DisplayName = "exclude Newer files" : mci.Switch = "/xn" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            mci.Index = itemIndex : mci.DisplayName = "exclude Older files" : mci.Switch = "/xo" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /xx leaves extra destination files alone. This also keeps /purge and /mir from
            ' deleting them.
            mci.Index = itemIndex : mci.DisplayName = "exclude extra files and directories" : mci.Switch = "/xx" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /xl skips lonely files, those that exist only in the source, so only files already
            ' at the destination get updated.
            mci.Index = itemIndex : mci.DisplayName = "exclude Lonely files and directories" : mci.Switch = "/xl" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /is copies files that compare as the same, which robocopy otherwise skips.
            mci.Index = itemIndex : mci.DisplayName = "Include Same files" : mci.Switch = "/is" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /it includes tweaked files, those that match in size and time but differ in
            ' attributes.
            mci.Index = itemIndex : mci.DisplayName = "Include Tweaked files" : mci.Switch = "/it" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /max: and /min: are plain byte counts, for example /min:1024 leaves out files
            ' smaller than 1024 bytes.
            mci.Index = itemIndex : mci.DisplayName = "Maximum file size ( bytes)" : mci.Switch = "/max:" : mci.InputControlType = InputControlTypeEnum.TextBox : mci.AutoQuote = True : mci.ConcatenateTextValueToPrevText = True : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /min: is set up like /max: in every field except its switch and display text.
            mci.Index = itemIndex : mci.DisplayName = "minimum file size ( bytes)" : mci.Switch = "/min:" : mci.InputControlType = InputControlTypeEnum.TextBox : mci.AutoQuote = True : mci.ConcatenateTextValueToPrevText = True : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' For /maxage: and /minage:, as for /maxlad: and /minlad: below, a value under 1900
            ' counts days, and larger values are read as a date in YYYYMMDD form. For example,
            ' /maxage:7 leaves out files older than seven days.
            mci.Index = itemIndex : mci.DisplayName = "maximum file age ( days/ date)" : mci.Switch = "/maxage:" : mci.InputControlType = InputControlTypeEnum.TextBox : mci.AutoQuote = True : mci.ConcatenateTextValueToPrevText = True : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /minage: is the other bound. For example, /minage:30 leaves out files changed within
            ' the last 30 days.
            mci.Index = itemIndex : mci.DisplayName = "minimum file age ( days/ date)" : mci.Switch = "/minage:" : mci.InputControlType = InputControlTypeEnum.TextBox : mci.AutoQuote = True : mci.ConcatenateTextValueToPrevText = True : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' The last-access bounds take the same days-or-date value as the age bounds, but they
            ' compare the last access time instead of the modification time.
            mci.Index = itemIndex : mci.DisplayName = "maximum Last Access Date" : mci.Switch = "/maxlad:" : mci.InputControlType = InputControlTypeEnum.TextBox : mci.AutoQuote = True : mci.ConcatenateTextValueToPrevText = True : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            mci.Index = itemIndex : mci.DisplayName = "minimum Last Access Date" : mci.Switch = "/minlad:" : mci.InputControlType = InputControlTypeEnum.TextBox : mci.AutoQuote = True : mci.ConcatenateTextValueToPrevText = True : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /xj leaves out all junction points. /xjd and /xjf in the next two blocks limit this
            ' to directories or to files.
            mci.Index = itemIndex : mci.DisplayName = "exclude Junction points" : mci.Switch = "/xj" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            mci.Index = itemIndex : mci.DisplayName = "exclude Junction points for Directories" : mci.Switch = "/xjd" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            mci.Index = itemIndex : mci.DisplayName = "exclude Junction points for Files" : mci.Switch = "/xjf" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci

            'retry options
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' The group 4 colour starts at /r:. /fft and /dst, though listed under this heading,
            ' keep the group 3 colour.
            mci.Index = itemIndex : mci.DisplayName = "assume FAT File Times (2-second granularity)" : mci.Switch = "/fft" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ' /fft treats file times within two seconds of each other as equal, which helps when
            ' one side is a FAT volume.
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /dst allows a one-hour difference in file times, to cover daylight saving changes.
            mci.Index = itemIndex : mci.DisplayName = "compensate for one- hour DST time differences" : mci.Switch = "/dst" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_3_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /r: and /w: take plain numbers. For example, /r:3 /w:5 retries a failed file three
            ' times, five seconds apart. /reg below stores these two values as defaults for later
            ' runs.
            mci.Index = itemIndex : mci.DisplayName = "number of Retries on failed copies" : mci.Switch = "/r:" : mci.InputControlType = InputControlTypeEnum.TextBox : mci.AutoQuote = True : mci.ConcatenateTextValueToPrevText = True : mci.PermanentBgColor = globalItemGroup_4_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ' If /r: is left unset, robocopy uses its own defaults of one million retries with 30
            ' seconds between them, unless /reg stored other values.
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /w: is set up like /r:, including AutoQuote and joining the value to the switch.
            mci.Index = itemIndex : mci.DisplayName = "Wait time between retries (seconds)" : mci.Switch = "/w:" : mci.InputControlType = InputControlTypeEnum.TextBox : mci.AutoQuote = True : mci.ConcatenateTextValueToPrevText = True : mci.PermanentBgColor = globalItemGroup_4_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /reg is a checkbox. It stores whatever /r: and /w: carry in the same command.
            mci.Index = itemIndex : mci.DisplayName = "Save Retries and Wait-time in Registry as default" : mci.Switch = "/reg" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_4_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /tbd makes robocopy keep retrying while a network share name is not yet defined.
            mci.Index = itemIndex : mci.DisplayName = "wait for sharenames To Be Defined" : mci.Switch = "/tbd" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_4_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci

            'logging options
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /l only lists, and copies, deletes or stamps nothing. That makes it the way to see
            ' what /purge, /mir, /mov or /move would do without touching files.
            mci.Index = itemIndex : mci.DisplayName = "List files only" : mci.Switch = "/l" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_5_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ' Logging options take the group 5 colour. /l sits at slot 64, and with the example
            ' start of 11 its position is 76.
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /x reports every extra file at the destination, not just the ones among the selected
            ' files.
            mci.Index = itemIndex : mci.DisplayName = "report all extra files" : mci.Switch = "/x" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_5_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /v adds skipped files to the output.
            mci.Index = itemIndex : mci.DisplayName = "Verbose output" : mci.Switch = "/v" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_5_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /ts and /fp in the next block each add detail to every file line of the output.
            mci.Index = itemIndex : mci.DisplayName = "include source file Time Stamps in output" : mci.Switch = "/ts" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_5_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            mci.Index = itemIndex : mci.DisplayName = "include Full Pathname of files in output" : mci.Switch = "/fp" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_5_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /bytes prints sizes as exact byte counts instead of rounded units.
            mci.Index = itemIndex : mci.DisplayName = "Print sizes in bytes" : mci.Switch = "/bytes" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_5_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /ns, /nc, /nfl and /ndl each drop one kind of detail from the output. Together with
            ' /njh and /njs they leave very little output.
            mci.Index = itemIndex : mci.DisplayName = "No file Size logging" : mci.Switch = "/ns" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_5_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            mci.Index = itemIndex : mci.DisplayName = "No file class logging" : mci.Switch = "/nc" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_5_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            mci.Index = itemIndex : mci.DisplayName = "No file name logging" : mci.Switch = "/nfl" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_5_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            mci.Index = itemIndex : mci.DisplayName = "No directory name logging" : mci.Switch = "/ndl" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_5_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /np drops the per-file percentage counter, which would otherwise fill a log file
            ' with progress output.
            mci.Index = itemIndex : mci.DisplayName = "No Progress indicator" : mci.Switch = "/np" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_5_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            mci.Index = itemIndex : mci.DisplayName = "show Estimated Time of Arrival" : mci.Switch = "/eta" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_5_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' The four log switches differ only in overwrite versus append (+) and plain versus
            ' Unicode output. Each takes a file path straight after the colon, for example
            ' /log:run.txt.
            mci.Index = itemIndex : mci.DisplayName = "output status to LOG file ( overwrite existing)" : mci.Switch = "/log:" : mci.InputControlType = InputControlTypeEnum.TextBox : mci.BrowseDialogType = BrowseDialogTypeStruct.FileSave : mci.AutoQuote = True : mci.ConcatenateTextValueToPrevText = True : mci.PermanentBgColor = globalItemGroup_5_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ' The log switches get a save dialog, not an open one, because robocopy writes the
            ' file named there.
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' The + form appends to an existing log instead of overwriting it.
            mci.Index = itemIndex : mci.DisplayName = "output status to LOG file ( append to existing)" : mci.Switch = "/log+:" : mci.InputControlType = InputControlTypeEnum.TextBox : mci.BrowseDialogType = BrowseDialogTypeStruct.FileSave : mci.AutoQuote = True : mci.ConcatenateTextValueToPrevText = True : mci.PermanentBgColor = globalItemGroup_5_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' These are the Unicode forms of the two log switches above, set up identically except
            ' for their switch and display text.
            mci.Index = itemIndex : mci.DisplayName = "output status to LOG file as UNICODE ( overwrite existing)" : mci.Switch = "/unilog:" : mci.InputControlType = InputControlTypeEnum.TextBox : mci.BrowseDialogType = BrowseDialogTypeStruct.FileSave : mci.AutoQuote = True : mci.ConcatenateTextValueToPrevText = True : mci.PermanentBgColor = globalItemGroup_5_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            mci.Index = itemIndex : mci.DisplayName = "output status to LOG file as UNICODE( append to existing)" : mci.Switch = "/unilog+:" : mci.InputControlType = InputControlTypeEnum.TextBox : mci.BrowseDialogType = BrowseDialogTypeStruct.FileSave : mci.AutoQuote = True : mci.ConcatenateTextValueToPrevText = True : mci.PermanentBgColor = globalItemGroup_5_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /tee only adds console output next to a log file, so it matters only together with
            ' one of the four log switches above.
            mci.Index = itemIndex : mci.DisplayName = "output to console window and log file" : mci.Switch = "/tee" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_5_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /njh drops the job header and /njs, in the next block, drops the closing summary.
            mci.Index = itemIndex : mci.DisplayName = "No Job Header" : mci.Switch = "/njh" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_5_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            mci.Index = itemIndex : mci.DisplayName = "No Job Summary" : mci.Switch = "/njs" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_5_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /unicode is the last logging option, at slot 83.
            mci.Index = itemIndex : mci.DisplayName = "output status as UNICODE" : mci.Switch = "/unicode" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_5_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci

            'job options
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' Job options carry the group 1 colour and come after all logging options. In the
            ' built line they therefore follow every other switch except help.
            mci.Index = itemIndex : mci.DisplayName = "take parameters from JOB file" : mci.Switch = "/job:" : mci.InputControlType = InputControlTypeEnum.TextBox : mci.BrowseDialogType = BrowseDialogTypeStruct.FileOpen : mci.AutoQuote = True : mci.ConcatenateTextValueToPrevText = True : mci.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ' /job: gets an open dialog because robocopy reads an existing file. /save: below uses
            ' a save dialog because it writes one.
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /save: writes the chosen options to a job file. With /quit below, the options are
            ' saved and processed but no files are copied.
            mci.Index = itemIndex : mci.DisplayName = "Save parameters to jOB file" : mci.Switch = "/save:" : mci.InputControlType = InputControlTypeEnum.TextBox : mci.BrowseDialogType = BrowseDialogTypeStruct.FileSave : mci.AutoQuote = True : mci.ConcatenateTextValueToPrevText = True : mci.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /quit stops once the command line is processed, so the parameters are shown but
            ' nothing is copied, listed or deleted.
            mci.Index = itemIndex : mci.DisplayName = "Quit after processing command line ( to view parameters)" : mci.Switch = "/quit" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /nosd and /nodd in the next block belong with job files that leave out the source or
            ' the destination. Both are plain checkboxes here.
            mci.Index = itemIndex : mci.DisplayName = "No Source Directory is specified" : mci.Switch = "/nosd" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            mci.Index = itemIndex : mci.DisplayName = "No Destination Directory is specified" : mci.Switch = "/nodd" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci
            mci = InitializeMyCommandItem() : itemIndex += 1 : groupIndex += 1
            ' /if is a checkbox here, so only the bare switch is set up and no file names are
            ' attached to it. It is the last real option, at slot 89.
            mci.Index = itemIndex : mci.DisplayName = "Include following Files" : mci.Switch = "/if" : mci.InputControlType = InputControlTypeEnum.CheckBox : mci.PermanentBgColor = globalItemGroup_1_BackgroundColoR_ : mci.SyntaxPosition = groupIndex
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = mci

            'help
            Dim arHelpItem As New MyCommandItem
            ' The help item comes from New MyCommandItem rather than InitializeMyCommandItem(), so
            ' any field not set here keeps that type's default, and no InputControlType is set. It
            ' is added last, so it takes the highest Index and SyntaxPosition.
            With arHelpItem
                ' Both counters move by one as in every other block, so help takes slot 90, one
                ' position after /if. ExecuteOnDBLClick and IsHelpItem are set on this item only.
                itemIndex += 1 : groupIndex += 1 : .Index = itemIndex : .DisplayName = "Help" : .Switch = "/?" : .ExecuteOnDBLClick = True : .PermanentBgColor = globalHelpItemBackgroundColoR_ : .IsHelpItem = True : .SyntaxPosition = groupIndex
            End With
            ' Back outside the inner With, .Item again means msc.Item, so the help item goes into
            ' the collection and not into arHelpItem.
            ReDim Preserve .Item(itemIndex) : .Item(itemIndex) = arHelpItem

            ' itemIndex is the last zero-based slot, so Count is one more. Here that is 90 + 1 =
            ' 91 items, which equals the length of .Item. Count is set only here, after the last
            ' item is stored.
            .Count = itemIndex + 1
        End With
        ' The caller receives the filled collection. globalNextSyntaxPosition_ keeps only the
        ' single bump made at the start, and the final groupIndex is lost with the other locals.
        ' With the example, the counter stays at 11 while the positions used run up to 102.
        Return msc
    End Function

End Module
