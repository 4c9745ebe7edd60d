''' <summary>
''' Builds the option list for the defragmentation command as a new fourteen-slot
''' MyCommandItemCollection: a combo box choosing the scope, the volume box, six operation switches,
''' four switches for priority, output and tracking, and Help. The scope combo takes its entry
''' numbers from IncrementComboIndex, called once with (True, True) and then once per entry, so the
''' numbering follows the order of those calls. Entries refer to one another only by switch text,
''' through ExclusiveList strings and one DependencyPolicies string, so renaming a switch means
''' editing every string that names it. SyntaxPosition fixes each entry's place in the finished
''' command.
''' </summary>
Module Defrag

#Region "END OF FILE - DATA FOR CMB"
    ''' <summary>
    ''' This is a fixed-size list: Count 14 matches ReDim .Item(13). SyntaxPosition is Index + 3 for
    ''' every entry, with the scope first at 3 and Help last at 16.
    ''' </summary>
    Function InitializeDefragData() As MyCommandItemCollection
        Dim tmpItem As MyCommandItem
        Dim returnItem As New MyCommandItemCollection

        With returnItem
            .Count = 14
            ' ReDim .Item(13) creates slots 0 to 13. A new entry means raising both this bound and
            ' Count, and keeping SyntaxPosition at Index + 3 means renumbering the entries after
            ' it.
            ReDim .Item(13)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            ' Of the four lists in these modules, only this one sets ParentName.
            .ParentName = "Defrag"
            '---------------------------------------------------------------

            tmpItem = New MyCommandItem

            'ItemIndex
            tmpItem.Index = 0

            ' The scope entry has no Switch of its own. Its two combo choices carry /C and /E
            ' instead.
            tmpItem.DisplayName = "Operational Scope"
            tmpItem.InputControlType = InputControlTypeEnum.ComboBox
            tmpItem.AutoQuote = True

            ' This call comes before any entry is added, and its result is discarded. The two
            ' entries then take their indices from IncrementComboIndex(False, False) calls, made
            ' in listing order.
            IncrementComboIndex(True, True)
            ' SetComboBoxData receives the combo list, the display text, the switch and an index,
            ' so the order of these two lines is the order of the index calls.
            SetComboBoxData(tmpItem.ComboBoxItems, "Perform the operation on all volumes", "/C", IncrementComboIndex(False, False))
            SetComboBoxData(tmpItem.ComboBoxItems, "Perform the operation on all volumes except those specified", "/E", IncrementComboIndex(False, False))
            ' No other entry in this list sets this flag.
            tmpItem.ForceTextValueColorToSwitchColor = True

            tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Position 3 is the lowest, so the scope switch is placed before the volume at 4.
            tmpItem.SyntaxPosition = 3

            .Item(0) = tmpItem
            '---------------------------------------------------------------

            tmpItem = New MyCommandItem

            'ItemIndex
            tmpItem.Index = 1

            tmpItem.DisplayName = "Volume(s)"
            ' The policy names /C, the switch of the first scope entry, rather than a checkbox
            ' item.
            tmpItem.DependencyPolicies = "/C^2~1"
            tmpItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
            tmpItem.InputControlType = InputControlTypeEnum.TextBox
            ' AutoQuote is set on the scope and the volume, the only two entries before Help that
            ' are not checkboxes.
            tmpItem.AutoQuote = True
            ' Only the volume entry is marked required in this list.
            tmpItem.IsRequired = True
            ' Group 5 colours the volume, matching the volume entries of ChkNTFS and Chkdsk.
            tmpItem.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
            tmpItem.SyntaxPosition = 4

            .Item(1) = tmpItem
            '---------------------------------------------------------------

            tmpItem = New MyCommandItem

            'ItemIndex
            tmpItem.Index = 2

            tmpItem.DisplayName = "Perform analysis on the specified volumes"
            tmpItem.Switch = "/A"
            tmpItem.InputControlType = InputControlTypeEnum.CheckBox
            ' Group 3 holds the operation switches. /A, /O and /X each exclude every other group 3
            ' switch. /D, /K and /L exclude only /A, /O and /X, so those three may be ticked
            ' together. Every excluded pair is listed on both sides.
            tmpItem.ExclusiveList = "/O-/X-/D-/K-/L-"
            ' The group 3 colour is used for exactly the six operation switches /A, /D, /K, /L, /O
            ' and /X. The rest use group 1.
            tmpItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            tmpItem.SyntaxPosition = 5

            .Item(2) = tmpItem
            '---------------------------------------------------------------

            tmpItem = New MyCommandItem

            'ItemIndex
            tmpItem.Index = 3

            tmpItem.DisplayName = "Perform traditional defrag (default)"
            tmpItem.Switch = "/D"
            tmpItem.InputControlType = InputControlTypeEnum.CheckBox
            tmpItem.ExclusiveList = "/A-/X-/O-"
            tmpItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            ' Positions 5 to 10 keep the six operation switches together, in listing order.
            tmpItem.SyntaxPosition = 6

            .Item(3) = tmpItem
            '---------------------------------------------------------------

            tmpItem = New MyCommandItem

            'ItemIndex
            tmpItem.Index = 4

            tmpItem.DisplayName = "Perform slab consolidation"
            tmpItem.Switch = "/K"
            tmpItem.InputControlType = InputControlTypeEnum.CheckBox
            tmpItem.ExclusiveList = "/A-/X-/O-"
            tmpItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            tmpItem.SyntaxPosition = 7

            .Item(4) = tmpItem
            '---------------------------------------------------------------

            tmpItem = New MyCommandItem

            'ItemIndex
            tmpItem.Index = 5

            tmpItem.DisplayName = "Perform retrim"
            tmpItem.Switch = "/L"
            tmpItem.InputControlType = InputControlTypeEnum.CheckBox
            tmpItem.ExclusiveList = "/A-/X-/O-"
            tmpItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            tmpItem.SyntaxPosition = 8

            .Item(5) = tmpItem
            '---------------------------------------------------------------

            tmpItem = New MyCommandItem

            'ItemIndex
            tmpItem.Index = 6

            tmpItem.DisplayName = "Perform the proper optimization for each media type"
            tmpItem.Switch = "/O"
            tmpItem.InputControlType = InputControlTypeEnum.CheckBox
            ' /O names the same five other switches as /A, in a different order.
            tmpItem.ExclusiveList = "/A-/X-/D-/K-/L-"
            tmpItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            tmpItem.SyntaxPosition = 9

            .Item(6) = tmpItem
            '---------------------------------------------------------------

            tmpItem = New MyCommandItem

            'ItemIndex
            tmpItem.Index = 7

            tmpItem.DisplayName = "Perform free space consolidation on the specified volumes"
            tmpItem.Switch = "/X"
            tmpItem.InputControlType = InputControlTypeEnum.CheckBox
            tmpItem.ExclusiveList = "/O-/A-/D-/K-/L-"
            tmpItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            tmpItem.SyntaxPosition = 10

            .Item(7) = tmpItem
            '---------------------------------------------------------------

            tmpItem = New MyCommandItem

            'ItemIndex
            tmpItem.Index = 8

            ' From here the group 1 switches cover priority, parallel running, output and
            ' tracking, and they follow the operation switches on the command line.
            tmpItem.DisplayName = "Run at normal priority"
            tmpItem.Switch = "/H"
            tmpItem.InputControlType = InputControlTypeEnum.CheckBox
            tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpItem.SyntaxPosition = 11

            .Item(8) = tmpItem
            '---------------------------------------------------------------

            tmpItem = New MyCommandItem

            'ItemIndex
            tmpItem.Index = 9

            tmpItem.DisplayName = "Run on each volume in parallel in the background"
            tmpItem.Switch = "/M"
            tmpItem.InputControlType = InputControlTypeEnum.CheckBox
            ' /M excludes /U and /V, and each of those excludes only /M, so /U and /V can be
            ' combined. /H and /T exclude nothing.
            tmpItem.ExclusiveList = "/U-/V-"
            tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpItem.SyntaxPosition = 12

            .Item(9) = tmpItem
            '---------------------------------------------------------------

            tmpItem = New MyCommandItem

            'ItemIndex
            tmpItem.Index = 10

            tmpItem.DisplayName = "Print progress on screen"
            tmpItem.Switch = "/U"
            tmpItem.InputControlType = InputControlTypeEnum.CheckBox
            ' /U and /V each list /M back, which keeps the /M rule two-sided.
            tmpItem.ExclusiveList = "/M-"
            tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpItem.SyntaxPosition = 13

            .Item(10) = tmpItem
            '---------------------------------------------------------------

            tmpItem = New MyCommandItem

            'ItemIndex
            tmpItem.Index = 11

            tmpItem.DisplayName = "Print verbose output"
            tmpItem.Switch = "/V"
            tmpItem.InputControlType = InputControlTypeEnum.CheckBox
            ' /V matches /U exactly: the same colour and the same single exclusion.
            tmpItem.ExclusiveList = "/M-"
            tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpItem.SyntaxPosition = 14

            .Item(11) = tmpItem
            '---------------------------------------------------------------

            tmpItem = New MyCommandItem

            'ItemIndex
            tmpItem.Index = 12

            tmpItem.DisplayName = "track an operation already in progress"
            tmpItem.Switch = "/T"
            tmpItem.InputControlType = InputControlTypeEnum.CheckBox
            tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' /T at 15 is the last switch before Help.
            tmpItem.SyntaxPosition = 15

            .Item(12) = tmpItem
            '---------------------------------------------------------------

            Dim tmpItemHelp As MyCommandItem
            ' Help is built in its own variable, and unlike every other entry here it sets no
            ' InputControlType.
            tmpItemHelp = New MyCommandItem

            'ItemIndex
            tmpItemHelp.Index = 13

            tmpItemHelp.DisplayName = "Help"
            tmpItemHelp.Switch = "/?"
            tmpItemHelp.ExecuteOnDBLClick = True
            tmpItemHelp.PermanentBgColor = globalHelpItemBackgroundColoR_
            tmpItemHelp.IsHelpItem = True
            ' 16 is 13 + 3, which keeps Help last on the command line.
            tmpItemHelp.SyntaxPosition = 16

            .Item(13) = tmpItemHelp
        End With

        ' The collection returned holds all fourteen slots, each assigned once above.
        InitializeDefragData = returnItem
    End Function
#End Region

End Module
