''' <summary>
''' Fills the menu collection behind the DNSCMD /EnumZones command and returns it: slot 0 comes from
''' the shared server switch builder, slots 1 to 15 are zone filters, and slot 16 is Help. The
''' collection's Count is set first so that the ReDim can size Item from it, and then each slot is
''' filled in index order. A single working variable is reset to Nothing, given its fields and
''' stored into its slot once per entry. Fourteen filters are check boxes and one is a text box, and
''' every built entry carries a SyntaxPosition alongside its slot number.
''' </summary>
Module DNSCMDEnumZones


    ''' <summary>
    ''' Builds the menu data for "DNSCMD /EnumZones". It holds the shared switch entry in slot 0,
    ''' fifteen zone filters, and Help in the last slot.
    ''' </summary>
    Public Function InitializeDNSCMDEnumZonesData() As MyCommandItemCollection

        ' One working variable serves all sixteen built entries, and each block resets it to
        ' Nothing before setting fields. That reset keeps one entry's values out of the next:
        ' without it, Help would inherit AutoQuote True and the TextBox control type from Index
        ' 15. Any new block needs the same reset.
        Dim _4thCascadingMenuItem As MyCommandItem
        ' In Visual Basic the function name is also its return variable. The With block fills that
        ' variable in place, and since there is no Return statement, whatever it holds when End
        ' Function is reached goes back to the caller.
        With InitializeDNSCMDEnumZonesData

            ' Count 17 sizes Item for indexes 0 to 16. It must change with every entry added or
            ' removed, because the ReDim reads it.
            .Count = 17
            ' ReDim without Preserve builds a new array in which every slot holds a default item.
            ' A slot left unassigned below would therefore be returned as that default entry
            ' instead of causing an error here.
            ReDim .Item(.Count - 1)

            ' Both flags take the same values in the NodeDelete and RecordAdd builders, so the
            ' three command menus are configured alike in this respect.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 is outside the valid slot range, so nothing starts out selected.
            .CurrentlySelectedItemIndex = -1 'Initial or default value
            ' ParentName pairs the tool with the verb, in the same form the other builders use,
            ' such as DNSCMD /RecordAdd.
            .ParentName = "DNSCMD /EnumZones"

            '1** /EnumZones Shared Switch
            .Item(0) = _DNSCMD_Server_shared_switch.InitializeDNSCMDServerSharedSwitchData


            '2ND********************************************************
            _4thCascadingMenuItem = Nothing
            ' Every entry here keeps SyntaxPosition equal to Index plus 4: Index 1 is at 5 and
            ' Index 16 is at 20. Inserting an entry in the middle means shifting Index, slot and
            ' position on every later entry.
            _4thCascadingMenuItem.Index = 1
            _4thCascadingMenuItem.DisplayName = "List Primary Zones"
            _4thCascadingMenuItem.Switch = "/primary"
            ' Check box entries set only a Switch. No list entries or typed value go with them.
            _4thCascadingMenuItem.InputControlType = InputControlTypeEnum.CheckBox
            _4thCascadingMenuItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Position 5 is the lowest set in this function. Slot 0 gets no SyntaxPosition here
            ' because its entry comes whole from the shared builder.
            _4thCascadingMenuItem.SyntaxPosition = 5
            .Item(1) = _4thCascadingMenuItem

            '_3RD ******************************************************
            _4thCascadingMenuItem = Nothing
            _4thCascadingMenuItem.Index = 2
            _4thCascadingMenuItem.DisplayName = "List Secondary Zones"
            _4thCascadingMenuItem.Switch = "/secondary"
            _4thCascadingMenuItem.InputControlType = InputControlTypeEnum.CheckBox
            _4thCascadingMenuItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            _4thCascadingMenuItem.SyntaxPosition = 6
            .Item(2) = _4thCascadingMenuItem

            '_4th ******************************************************
            _4thCascadingMenuItem = Nothing
            _4thCascadingMenuItem.Index = 3
            _4thCascadingMenuItem.DisplayName = "List Conditional Forwarding Zones"
            ' The switch here is /forwarder, while Index 7 uses /forward. The two texts differ
            ' only by their last two letters, so find the one to edit by its Index rather than by
            ' its text.
            _4thCascadingMenuItem.Switch = "/forwarder"
            _4thCascadingMenuItem.InputControlType = InputControlTypeEnum.CheckBox
            _4thCascadingMenuItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            _4thCascadingMenuItem.SyntaxPosition = 7
            .Item(3) = _4thCascadingMenuItem

            '_5th ******************************************************
            _4thCascadingMenuItem = Nothing
            _4thCascadingMenuItem.Index = 4
            _4thCascadingMenuItem.DisplayName = "List Stub Zones"
            _4thCascadingMenuItem.Switch = "/stub"
            _4thCascadingMenuItem.InputControlType = InputControlTypeEnum.CheckBox
            _4thCascadingMenuItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            _4thCascadingMenuItem.SyntaxPosition = 8
            .Item(4) = _4thCascadingMenuItem

            '_5th ******************************************************
            _4thCascadingMenuItem = Nothing
            _4thCascadingMenuItem.Index = 5
            ' /cache also appears in NodeDelete, but there it is the Switch of a Zone list choice.
            ' Here it is a check box of its own.
            _4thCascadingMenuItem.DisplayName = "List Cache Zone"
            _4thCascadingMenuItem.Switch = "/cache"
            _4thCascadingMenuItem.InputControlType = InputControlTypeEnum.CheckBox
            _4thCascadingMenuItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            _4thCascadingMenuItem.SyntaxPosition = 9
            .Item(5) = _4thCascadingMenuItem


            '_5th ******************************************************
            _4thCascadingMenuItem = Nothing
            _4thCascadingMenuItem.Index = 6
            _4thCascadingMenuItem.DisplayName = "List Auto Created Zones"
            _4thCascadingMenuItem.Switch = "/auto-created"
            _4thCascadingMenuItem.InputControlType = InputControlTypeEnum.CheckBox
            _4thCascadingMenuItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            _4thCascadingMenuItem.SyntaxPosition = 10
            .Item(6) = _4thCascadingMenuItem

            '_5th ******************************************************
            _4thCascadingMenuItem = Nothing
            _4thCascadingMenuItem.Index = 7
            _4thCascadingMenuItem.DisplayName = "List Forward Lookup Zones"
            _4thCascadingMenuItem.Switch = "/forward"
            _4thCascadingMenuItem.InputControlType = InputControlTypeEnum.CheckBox
            _4thCascadingMenuItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            _4thCascadingMenuItem.SyntaxPosition = 11
            .Item(7) = _4thCascadingMenuItem

            '_6th ******************************************************
            _4thCascadingMenuItem = Nothing
            _4thCascadingMenuItem.Index = 8
            _4thCascadingMenuItem.DisplayName = "List Reverse LookupZones"
            _4thCascadingMenuItem.Switch = "/reverse"
            _4thCascadingMenuItem.InputControlType = InputControlTypeEnum.CheckBox
            _4thCascadingMenuItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            _4thCascadingMenuItem.SyntaxPosition = 12
            .Item(8) = _4thCascadingMenuItem

            '_6th ******************************************************
            _4thCascadingMenuItem = Nothing
            _4thCascadingMenuItem.Index = 9
            _4thCascadingMenuItem.DisplayName = "List DS-Integrated Zones"
            _4thCascadingMenuItem.Switch = "/ds"
            _4thCascadingMenuItem.InputControlType = InputControlTypeEnum.CheckBox
            _4thCascadingMenuItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            _4thCascadingMenuItem.SyntaxPosition = 13
            .Item(9) = _4thCascadingMenuItem

            '_7th ******************************************************
            _4thCascadingMenuItem = Nothing
            _4thCascadingMenuItem.Index = 10
            _4thCascadingMenuItem.DisplayName = "List File-Backed Zones"
            _4thCascadingMenuItem.Switch = "/file"
            _4thCascadingMenuItem.InputControlType = InputControlTypeEnum.CheckBox
            _4thCascadingMenuItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            _4thCascadingMenuItem.SyntaxPosition = 14
            .Item(10) = _4thCascadingMenuItem


            '_8th ******************************************************
            _4thCascadingMenuItem = Nothing
            _4thCascadingMenuItem.Index = 11
            _4thCascadingMenuItem.DisplayName = "List Zones In Domain Directory Partition"
            ' Indexes 11 to 14 each name a fixed kind of partition in the switch text itself, so a
            ' check box is enough for them.
            _4thCascadingMenuItem.Switch = "/domaindirectorypartition"
            _4thCascadingMenuItem.InputControlType = InputControlTypeEnum.CheckBox
            ' Entries 11 to 15 filter by directory partition and use the group 2 colour. Entries 1
            ' to 10 use group 1, which keeps the two kinds of filter visibly apart.
            _4thCascadingMenuItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            ' Position 15 starts the group 2 run, which continues without gaps through 19 and
            ' leaves 20 for Help.
            _4thCascadingMenuItem.SyntaxPosition = 15
            .Item(11) = _4thCascadingMenuItem


            '_9th ******************************************************
            _4thCascadingMenuItem = Nothing
            _4thCascadingMenuItem.Index = 12
            _4thCascadingMenuItem.DisplayName = "List Zones In Forest Directory Partition"
            _4thCascadingMenuItem.Switch = "/forestdirectorypartition"
            _4thCascadingMenuItem.InputControlType = InputControlTypeEnum.CheckBox
            _4thCascadingMenuItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            _4thCascadingMenuItem.SyntaxPosition = 16
            .Item(12) = _4thCascadingMenuItem


            '_10th ******************************************************
            _4thCascadingMenuItem = Nothing
            _4thCascadingMenuItem.Index = 13
            _4thCascadingMenuItem.DisplayName = "List Zones In User-Defined Directory Partitions"
            _4thCascadingMenuItem.Switch = "/customdirectorypartition"
            _4thCascadingMenuItem.InputControlType = InputControlTypeEnum.CheckBox
            _4thCascadingMenuItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            _4thCascadingMenuItem.SyntaxPosition = 17
            .Item(13) = _4thCascadingMenuItem

            '_11th ******************************************************
            _4thCascadingMenuItem = Nothing
            _4thCascadingMenuItem.Index = 14
            _4thCascadingMenuItem.DisplayName = "List Zones In Legacy Directory Partition"
            _4thCascadingMenuItem.Switch = "/legacydirectorypartition"
            _4thCascadingMenuItem.InputControlType = InputControlTypeEnum.CheckBox
            _4thCascadingMenuItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            _4thCascadingMenuItem.SyntaxPosition = 18
            .Item(14) = _4thCascadingMenuItem


            '_12th ******************************************************
            _4thCascadingMenuItem = Nothing
            _4thCascadingMenuItem.Index = 15
            _4thCascadingMenuItem.DisplayName = "List Zones In Specific Directory Partition"
            ' Among the partition filters, this is the only one whose switch does not name the
            ' partition. The name comes from the text box instead.
            _4thCascadingMenuItem.Switch = "/directorypartition"
            ' This is the only typed value in this collection. The partition name is entered by
            ' hand, so AutoQuote is set for names that contain spaces.
            _4thCascadingMenuItem.InputControlType = InputControlTypeEnum.TextBox
            _4thCascadingMenuItem.AutoQuote = True
            ' Kept in group 2 with Indexes 11 to 14, since it is also a partition filter.
            _4thCascadingMenuItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            _4thCascadingMenuItem.SyntaxPosition = 19
            .Item(15) = _4thCascadingMenuItem


            '_13th ******************************************************
            _4thCascadingMenuItem = Nothing
            ' Help takes the last slot, Item(16), and the highest position, 20.
            _4thCascadingMenuItem.Index = 16
            ' Help is the only entry built here that sets no InputControlType, so it keeps the
            ' default left by the reset.
            _4thCascadingMenuItem.DisplayName = "Help"
            _4thCascadingMenuItem.Switch = "/?"
            ' No other entry in this collection sets ExecuteOnDBLClick, so Help is the only one
            ' with it True.
            _4thCascadingMenuItem.ExecuteOnDBLClick = True
            ' Help uses its own colour, separate from groups 1 and 2, in all three builders.
            _4thCascadingMenuItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            ' IsHelpItem is set on this entry only. Every filter leaves it at the reset default.
            _4thCascadingMenuItem.IsHelpItem = True
            _4thCascadingMenuItem.SyntaxPosition = 20
            .Item(16) = _4thCascadingMenuItem


        End With


    End Function
End Module
