''' <summary>
''' Builds the fixed six-entry option list for the chkntfs command: one text-box volume entry, four
''' switch entries and a help entry, returned as a MyCommandItemCollection. The array is sized once,
''' and each slot is filled in order. Exclusive lists tie the entries together by switch or by the
''' volume name, and SyntaxPosition sets their order in the command line.
''' </summary>
Module ChkNTFS


#Region "END OF FILE - DATA FOR CMB"
    Function InitializeChkNTFSData() As MyCommandItemCollection
        Dim tmpItem As MyCommandItem
        Dim returnItem As New MyCommandItemCollection

        With returnItem
            ' Count and the array bound must agree. ReDim to upper bound 5 gives six slots, and
            ' every index from 0 to 5 is filled below, so adding an entry means raising both
            ' values and the Item index.
            .Count = 6
            ReDim .Item(5)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' Starts at -1, outside the valid 0 to 5 range, so no entry begins as the selected
            ' one.
            .CurrentlySelectedItemIndex = -1

            '---------------------------------------------------------------

            tmpItem = New MyCommandItem

            'ItemIndex
            tmpItem.Index = 0

            tmpItem.DisplayName = "Volume"
            ' Exclusive lists are dash-separated and name one another in both directions: Volume
            ' with /d and /t, /d with /t, /x and /c, /t with /x and /c, and /x with /c. An entry
            ' added to one list is matched by the other.
            tmpItem.ExclusiveList = "/d-/t-"
            tmpItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
            tmpItem.InputControlType = InputControlTypeEnum.TextBox
            tmpItem.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
            ' SyntaxPosition does not follow the array order. Sorted by it, the entries run /x
            ' (2), /d (3), /t (4), /c (5), Volume (6), Help (7).
            tmpItem.SyntaxPosition = 6

            .Item(0) = tmpItem
            '---------------------------------------------------------------

            tmpItem = New MyCommandItem

            'ItemIndex
            tmpItem.Index = 1

            tmpItem.DisplayName = "Restore default behaviour"
            tmpItem.Switch = "/d"
            tmpItem.InputControlType = InputControlTypeEnum.CheckBox
            ' Volume is named in lower case with a leading dash here and in the /t list, unlike
            ' the switch entries.
            tmpItem.ExclusiveList = "-volume-/t-/x-/c-"
            tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpItem.SyntaxPosition = 3

            .Item(1) = tmpItem
            '---------------------------------------------------------------

            tmpItem = New MyCommandItem

            'ItemIndex
            tmpItem.Index = 2

            tmpItem.DisplayName = "Auto check initiation countdown time"
            tmpItem.Switch = "/t"
            tmpItem.ExclusiveList = "-volume-/d-/x-/c-"
            ' /t is the only entry here that has both a switch and a text box. ':' is its
            ' textbox-only switch, and its typed value is flagged to concatenate to the preceding
            ' text.
            tmpItem.TextboxOnlySwitch = ":"
            tmpItem.InputControlType = InputControlTypeEnum.TextBox
            tmpItem.ConcatenateTextValueToPrevText = True
            tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpItem.SyntaxPosition = 4

            .Item(2) = tmpItem
            '---------------------------------------------------------------

            Dim tmpItemHelp As MyCommandItem
            tmpItem = New MyCommandItem

            'ItemIndex
            tmpItem.Index = 3

            tmpItem.DisplayName = "Exclude drive from default boot-time check"
            tmpItem.Switch = "/x"
            tmpItem.InputControlType = InputControlTypeEnum.CheckBox
            tmpItem.ExclusiveList = "/d-/t-/c-"
            tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpItem.SyntaxPosition = 2

            .Item(3) = tmpItem
            '---------------------------------------------------------------

            tmpItem = New MyCommandItem

            'ItemIndex
            tmpItem.Index = 4

            tmpItem.DisplayName = "Check at boot"
            tmpItem.Switch = "/c"
            tmpItem.InputControlType = InputControlTypeEnum.CheckBox
            tmpItem.ExclusiveList = "/d-/t-/x-"
            tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpItem.SyntaxPosition = 5

            .Item(4) = tmpItem
            '---------------------------------------------------------------

            tmpItemHelp = New MyCommandItem

            'ItemIndex
            tmpItemHelp.Index = 5

            tmpItemHelp.DisplayName = "Help"
            tmpItemHelp.Switch = "/?"
            ' The help entry has no input control type. It is flagged as the help item, runs on
            ' double-click, uses the help background colour and sits last in syntax order.
            tmpItemHelp.ExecuteOnDBLClick = True
            tmpItemHelp.PermanentBgColor = globalHelpItemBackgroundColoR_
            tmpItemHelp.IsHelpItem = True
            tmpItemHelp.SyntaxPosition = 7

            .Item(5) = tmpItemHelp
        End With

        InitializeChkNTFSData = returnItem
    End Function
#End Region

End Module
