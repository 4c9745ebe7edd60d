''' <summary>
''' Builds the fixed table of 21 entries that describes each NT Backup option and returns it as a
''' MyCommandItemCollection. Each entry is filled by hand in array order with its Index, label,
''' input control kind, switch text and a SyntaxPosition that runs from 2 to 22 in the same order.
''' Each also gets a background color that groups the entries into four bands. Some entries add
''' browse-dialog settings, quoting, combo box choices or ExclusiveList strings that name the
''' switches of other entries. The function keeps no state between calls and builds a new collection
''' each time.
''' </summary>
Module NTBackup_Declarations
    ''' <summary>
    ''' Module-wide collection of the same type that InitializeNTBackupData builds; the function
    ''' never writes to it and returns a new collection instead.
    ''' </summary>
    Public brancH_ As MyCommandItemCollection

    Public Function InitializeNTBackupData() As MyCommandItemCollection
        Dim bck As New MyCommandItemCollection
        ' The bound 20 gives 21 slots, 0 to 20, each starting at default values, so Count below
        ' must be 21; adding an entry means raising both numbers together.
        bck.Item = New MyCommandItem(20) {}
        bck.Count = 21
        bck.ExtractDataOfSelectedItemOnly = False
        bck.IsEndOfBranch = True
        ' -1 lies outside 0 to 20, so no entry starts selected.
        bck.CurrentlySelectedItemIndex = -1
        bck.ParentName = "NT Backup"

        ' Each entry's Index repeats its array position, and its SyntaxPosition is that position
        ' plus 2, so 0 gives 2 and the help entry at 20 gives 22; keep both in step when
        ' reordering.
        bck.Item(0).Index = 0
        bck.Item(0).DisplayName = "Backup"
        bck.Item(0).InputControlType = Declarations.InputControlTypeEnum.CheckBox
        ' This is the only entry that starts checked and is also required and read-only.
        bck.Item(0).IsChecked = True
        bck.Item(0).IsCheckedInListview = True
        bck.Item(0).Switch = "Backup"
        bck.Item(0).SyntaxPosition = 2
        bck.Item(0).IsRequired = True
        bck.Item(0).IsReadOnly = True
        bck.Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        bck.Item(1).Index = 1
        bck.Item(1).InputControlType = Declarations.InputControlTypeEnum.CheckBox
        bck.Item(1).DisplayName = "System State"
        bck.Item(1).Switch = "SystemState"
        bck.Item(1).SyntaxPosition = 3
        bck.Item(1).PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        bck.Item(2).Index = 2
        ' Entry 2 is the only text entry with no Switch; it is required and browses with a
        ' file-open dialog.
        bck.Item(2).InputControlType = Declarations.InputControlTypeEnum.TextBox
        bck.Item(2).DisplayName = "Selection File"
        bck.Item(2).BrowseDialogType = Declarations.BrowseDialogTypeStruct.FileOpen
        ' The filter is made of label|pattern pairs, so the dialog offers two choices: *.bks and
        ' *.*.
        bck.Item(2).FileFilterString = "Backup Selection files(*.bks)|*.bks|All files (*.*)|*.*"
        bck.Item(2).AutoQuote = True
        bck.Item(2).SyntaxPosition = 4
        bck.Item(2).IsRequired = True
        bck.Item(2).PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        bck.Item(3).Index = 3
        bck.Item(3).InputControlType = Declarations.InputControlTypeEnum.TextBox
        bck.Item(3).DisplayName = "Job Name"
        bck.Item(3).AutoQuote = True
        bck.Item(3).Switch = "/J"
        bck.Item(3).SyntaxPosition = 5
        bck.Item(3).PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        bck.Item(4).Index = 4
        bck.Item(4).InputControlType = Declarations.InputControlTypeEnum.TextBox
        bck.Item(4).DisplayName = "Pool Name"
        bck.Item(4).AutoQuote = True
        bck.Item(4).Switch = "/P"
        bck.Item(4).SyntaxPosition = 6
        ' ExclusiveList joins other entries' switches, each followed by a dash, so /P here names
        ' /A, /G, /F and /T. The lists are set per entry and are not mirrored: /G and /T name only
        ' /P.
        bck.Item(4).ExclusiveList = "/A-/G-/F-/T-"
        bck.Item(4).PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        bck.Item(5).Index = 5
        bck.Item(5).InputControlType = Declarations.InputControlTypeEnum.TextBox
        bck.Item(5).DisplayName = "GUID Name"
        bck.Item(5).AutoQuote = True
        bck.Item(5).Switch = "/G"
        bck.Item(5).SyntaxPosition = 7
        bck.Item(5).ExclusiveList = "/P-"
        bck.Item(5).PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        bck.Item(6).Index = 6
        bck.Item(6).InputControlType = Declarations.InputControlTypeEnum.TextBox
        bck.Item(6).DisplayName = "Tape Name"
        bck.Item(6).AutoQuote = True
        bck.Item(6).Switch = "/T"
        bck.Item(6).SyntaxPosition = 8
        bck.Item(6).ExclusiveList = "/P-"
        bck.Item(6).PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        bck.Item(7).Index = 7
        bck.Item(7).InputControlType = Declarations.InputControlTypeEnum.TextBox
        bck.Item(7).DisplayName = "Media Name"
        bck.Item(7).AutoQuote = True
        bck.Item(7).Switch = "/N"
        bck.Item(7).SyntaxPosition = 9
        bck.Item(7).ExclusiveList = "/A-"
        bck.Item(7).PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        bck.Item(8).Index = 8
        bck.Item(8).InputControlType = Declarations.InputControlTypeEnum.TextBox
        bck.Item(8).DisplayName = "Backup File Name"
        bck.Item(8).BrowseDialogType = Declarations.BrowseDialogTypeStruct.FileSave
        bck.Item(8).FileFilterString = "Backup files(*.bkf)|*.bkf"
        bck.Item(8).AutoQuote = True
        bck.Item(8).Switch = "/F"
        bck.Item(8).SyntaxPosition = 10
        ' This entry uses a save dialog and its filter offers only *.bkf.
        bck.Item(8).ExclusiveList = "/P-/G-/T-"
        bck.Item(8).PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        bck.Item(9).Index = 9
        bck.Item(9).InputControlType = Declarations.InputControlTypeEnum.TextBox
        bck.Item(9).DisplayName = "Description"
        bck.Item(9).AutoQuote = True
        bck.Item(9).Switch = "/D"
        bck.Item(9).SyntaxPosition = 11
        bck.Item(9).PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        bck.Item(10).Index = 10
        bck.Item(10).InputControlType = Declarations.InputControlTypeEnum.TextBox
        bck.Item(10).DisplayName = "Server Dir Service File"
        bck.Item(10).AutoQuote = True
        bck.Item(10).Switch = "/DS"
        bck.Item(10).SyntaxPosition = 12
        ' Entries 10 and 11 form the second color band; entries 0 to 9 use the first, 12 to 19 the
        ' third, and the help entry the fourth.
        bck.Item(10).PermanentBgColor = globalItemGroup_2_BackgroundColoR_

        bck.Item(11).Index = 11
        bck.Item(11).InputControlType = Declarations.InputControlTypeEnum.TextBox
        bck.Item(11).DisplayName = "Server Info Store File"
        bck.Item(11).AutoQuote = True
        bck.Item(11).Switch = "/IS"
        bck.Item(11).SyntaxPosition = 13
        bck.Item(11).PermanentBgColor = globalItemGroup_2_BackgroundColoR_

        bck.Item(12).Index = 12
        bck.Item(12).InputControlType = Declarations.InputControlTypeEnum.CheckBox
        bck.Item(12).DisplayName = "Append Backup"
        bck.Item(12).Switch = "/A"
        bck.Item(12).SyntaxPosition = 14
        ' Append names /P and /N, and /N names /A in turn, so this pair excludes each other from
        ' both sides.
        bck.Item(12).ExclusiveList = "/P-/N-"
        bck.Item(12).PermanentBgColor = globalItemGroup_3_BackgroundColoR_

        bck.Item(13).Index = 13
        bck.Item(13).InputControlType = Declarations.InputControlTypeEnum.ComboBox
        bck.Item(13).DisplayName = "Verify"
        bck.Item(13).Switch = "/V:"
        ' ConcatenateTextValueToPrevText is set on each combo entry whose switch ends in a colon;
        ' Backup Type at 16 uses /M, which has no colon, and leaves the flag unset.
        bck.Item(13).ConcatenateTextValueToPrevText = True
        bck.Item(13).SyntaxPosition = 15
        ' Entries 13, 14 and 17 take their choices from yesNoCombO_, and entries 18 and 19 take
        ' theirs from onOffCombO_, rather than building lists here.
        bck.Item(13).ComboBoxItems = yesNoCombO_
        bck.Item(13).PermanentBgColor = globalItemGroup_3_BackgroundColoR_

        bck.Item(14).Index = 14
        bck.Item(14).InputControlType = Declarations.InputControlTypeEnum.ComboBox
        bck.Item(14).DisplayName = "Restrict"
        bck.Item(14).Switch = "/R:"
        bck.Item(14).ConcatenateTextValueToPrevText = True
        bck.Item(14).ComboBoxItems = yesNoCombO_
        bck.Item(14).SyntaxPosition = 16
        bck.Item(14).PermanentBgColor = globalItemGroup_3_BackgroundColoR_

        bck.Item(15).Index = 15
        bck.Item(15).InputControlType = Declarations.InputControlTypeEnum.ComboBox
        bck.Item(15).DisplayName = "Logging"
        bck.Item(15).Switch = "/L:"
        bck.Item(15).ConcatenateTextValueToPrevText = True
        bck.Item(15).SyntaxPosition = 17
        bck.Item(15).PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        ' Logging builds its own list: bound 2 gives slots 0 to 2, so Count is 3, and each choice
        ' pairs a label with a one-letter switch.
        bck.Item(15).ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
        bck.Item(15).ComboBoxItems.Count = 3
        bck.Item(15).ComboBoxItems.Item(0).DisplayName = "Full"
        bck.Item(15).ComboBoxItems.Item(0).Switch = "f"
        bck.Item(15).ComboBoxItems.Item(1).DisplayName = "Summary"
        bck.Item(15).ComboBoxItems.Item(1).Switch = "s"
        bck.Item(15).ComboBoxItems.Item(2).DisplayName = "None"
        bck.Item(15).ComboBoxItems.Item(2).Switch = "n"

        bck.Item(16).Index = 16
        bck.Item(16).InputControlType = Declarations.InputControlTypeEnum.ComboBox
        bck.Item(16).DisplayName = "Backup Type"
        bck.Item(16).Switch = "/M"
        bck.Item(16).SyntaxPosition = 18
        bck.Item(16).PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        ' Backup Type's five choices use the same word as both label and switch; bound 4 and Count
        ' 5 must stay in step.
        bck.Item(16).ComboBoxItems.Item = New MyComboBoxItemStruct(4) {}
        bck.Item(16).ComboBoxItems.Count = 5
        bck.Item(16).ComboBoxItems.Item(0).DisplayName = "Normal"
        bck.Item(16).ComboBoxItems.Item(0).Switch = "Normal"
        bck.Item(16).ComboBoxItems.Item(1).DisplayName = "Copy"
        bck.Item(16).ComboBoxItems.Item(1).Switch = "Copy"
        bck.Item(16).ComboBoxItems.Item(2).DisplayName = "Differential"
        bck.Item(16).ComboBoxItems.Item(2).Switch = "Differential"
        bck.Item(16).ComboBoxItems.Item(3).DisplayName = "Incremental"
        bck.Item(16).ComboBoxItems.Item(3).Switch = "Incremental"
        bck.Item(16).ComboBoxItems.Item(4).DisplayName = "Daily"
        bck.Item(16).ComboBoxItems.Item(4).Switch = "Daily"

        bck.Item(17).Index = 17
        bck.Item(17).InputControlType = Declarations.InputControlTypeEnum.ComboBox
        bck.Item(17).DisplayName = "Remote Storage Data"
        bck.Item(17).Switch = "/RS:"
        bck.Item(17).ComboBoxItems = yesNoCombO_
        bck.Item(17).ConcatenateTextValueToPrevText = True
        bck.Item(17).SyntaxPosition = 19
        bck.Item(17).PermanentBgColor = globalItemGroup_3_BackgroundColoR_

        bck.Item(18).Index = 18
        bck.Item(18).InputControlType = Declarations.InputControlTypeEnum.ComboBox
        bck.Item(18).DisplayName = "Hardware Compression"
        bck.Item(18).Switch = "/HC:"
        bck.Item(18).ConcatenateTextValueToPrevText = True
        bck.Item(18).SyntaxPosition = 20
        bck.Item(18).ComboBoxItems = onOffCombO_
        bck.Item(18).PermanentBgColor = globalItemGroup_3_BackgroundColoR_

        bck.Item(19).Index = 19
        bck.Item(19).InputControlType = Declarations.InputControlTypeEnum.ComboBox
        bck.Item(19).DisplayName = "Volume Shadow"
        bck.Item(19).Switch = "/SNAP:"
        bck.Item(19).ConcatenateTextValueToPrevText = True
        bck.Item(19).SyntaxPosition = 21
        bck.Item(19).ComboBoxItems = onOffCombO_
        bck.Item(19).PermanentBgColor = globalItemGroup_3_BackgroundColoR_

        'help item
        bck.Item(20).DisplayName = "Help"
        ' The help entry sets no InputControlType, so that field keeps its default value, and it
        ' is the only entry with IsHelpItem and ExecuteOnDBLClick.
        bck.Item(20).Switch = "/?"
        bck.Item(20).Index = 20
        bck.Item(20).ExecuteOnDBLClick = True
        bck.Item(20).IsHelpItem = True
        bck.Item(20).PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        bck.Item(20).SyntaxPosition = 22

        InitializeNTBackupData = bck
    End Function

End Module
