''' <summary>
''' Builds the option list for a volume conversion command as a new MyCommandItemCollection on each
''' call. The list holds the volume, the fixed /FS:NTFS target, four optional switches and Help. One
''' function fills a seven-slot array one entry at a time, giving each entry an Index, a control
''' type, a background colour and a SyntaxPosition that sets its place in the finished command. The
''' only outside state it reads is the global colour values.
''' </summary>
Module Convert

#Region "END OF FILE - DATA FOR CMB"
    ''' <summary>
    ''' This is a fixed-size list: Count 7 matches ReDim .Item(6), indices 0 to 6. SyntaxPosition
    ''' runs at Index + 2 throughout, so listing order and command order agree.
    ''' </summary>
    Function InitializeConvertData() As MyCommandItemCollection
        Dim tmpItem As MyCommandItem
        Dim returnItem As New MyCommandItemCollection

        With returnItem
            .Count = 7
            ReDim .Item(6)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 lies outside the slots 0 to 6, so the list starts with no entry selected.
            .CurrentlySelectedItemIndex = -1

            '---------------------------------------------------------------

            tmpItem = New MyCommandItem

            'ItemIndex
            tmpItem.Index = 0

            tmpItem.DisplayName = "Volume"
            tmpItem.InputControlType = InputControlTypeEnum.TextBox
            ' AutoQuote is set on the two entries that take a path: this volume and the cvtarea
            ' file name.
            tmpItem.AutoQuote = True
            tmpItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
            ' The volume and /FS:NTFS are the only two entries marked required.
            tmpItem.IsRequired = True
            ' The volume uses the group 1 colour here, while ChkNTFS, Chkdsk and Defrag colour
            ' their volume entries with group 5.
            tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Position 2 is the lowest in this list, so the volume comes first among the options.
            tmpItem.SyntaxPosition = 2

            .Item(0) = tmpItem
            '---------------------------------------------------------------

            tmpItem = New MyCommandItem

            'ItemIndex
            tmpItem.Index = 1

            tmpItem.DisplayName = "File system"
            ' NTFS is the only target offered. The switch is therefore created ticked, read-only
            ' and required rather than left for the user to choose.
            tmpItem.Switch = "/FS:NTFS"
            tmpItem.InputControlType = InputControlTypeEnum.CheckBox
            ' Of the entries in this list, only this one sets IsCheckedInListview, IsChecked or
            ' IsReadOnly.
            tmpItem.IsCheckedInListview = True
            tmpItem.IsChecked = True
            tmpItem.IsReadOnly = True
            tmpItem.IsRequired = True
            tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpItem.SyntaxPosition = 3

            .Item(1) = tmpItem
            '---------------------------------------------------------------

            tmpItem = New MyCommandItem

            'ItemIndex
            tmpItem.Index = 2

            tmpItem.DisplayName = "Verbose"
            tmpItem.Switch = "/V"
            tmpItem.InputControlType = InputControlTypeEnum.CheckBox
            tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpItem.SyntaxPosition = 4

            .Item(2) = tmpItem
            '---------------------------------------------------------------

            Dim tmpItemHelp As MyCommandItem
            tmpItemHelp = New MyCommandItem

            'ItemIndex
            tmpItem.Index = 3

            tmpItem.DisplayName = "CVT area file name"
            ' The colon is part of the Switch here. In contrast, the /L and /t entries keep their
            ' colon in TextboxOnlySwitch.
            tmpItem.Switch = "/cvtarea:"
            tmpItem.InputControlType = InputControlTypeEnum.TextBox
            tmpItem.BrowseDialogType = BrowseDialogTypeStruct.FileSave
            tmpItem.AutoQuote = True
            ' Each text entry in these modules that sets ConcatenateTextValueToPrevText also
            ' places a ':' before its value, and this entry does it inside the Switch itself.
            tmpItem.ConcatenateTextValueToPrevText = True
            tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpItem.SyntaxPosition = 5

            .Item(3) = tmpItem
            '---------------------------------------------------------------

            tmpItem = New MyCommandItem

            'ItemIndex
            tmpItem.Index = 4

            tmpItem.DisplayName = "No security"
            tmpItem.Switch = "/nosecurity"
            tmpItem.InputControlType = InputControlTypeEnum.CheckBox
            tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpItem.SyntaxPosition = 6

            .Item(4) = tmpItem
            '---------------------------------------------------------------

            tmpItem = New MyCommandItem

            'ItemIndex
            tmpItem.Index = 5

            tmpItem.DisplayName = "Forceful volume dismount"
            tmpItem.Switch = "/X"
            tmpItem.InputControlType = InputControlTypeEnum.CheckBox
            tmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpItem.SyntaxPosition = 7

            .Item(5) = tmpItem
            '---------------------------------------------------------------

            tmpItemHelp = New MyCommandItem

            'ItemIndex
            tmpItemHelp.Index = 6

            tmpItemHelp.DisplayName = "Help"
            tmpItemHelp.Switch = "/?"
            ' Help is the only entry here with no InputControlType, and the only one with
            ' ExecuteOnDBLClick and IsHelpItem set.
            tmpItemHelp.ExecuteOnDBLClick = True
            tmpItemHelp.PermanentBgColor = globalHelpItemBackgroundColoR_
            tmpItemHelp.IsHelpItem = True
            ' 8 is 6 + 2, the highest position, so Help is placed after every other switch.
            tmpItemHelp.SyntaxPosition = 8

            .Item(6) = tmpItemHelp
        End With

        ' Assigning to the function name sets the return value. The collection goes back with all
        ' seven slots assigned.
        InitializeConvertData = returnItem
    End Function

#End Region

End Module
