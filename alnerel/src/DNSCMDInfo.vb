''' <summary>
''' Builds the menu data for the DNSCMD /Info command as a fixed three-slot collection: the shared
''' server switch item supplied by another module, then a "Setting" combo box listing 37 server
''' settings, then a Help entry. The function fills its own return value inside one With block.
''' Count sizes the Item array before any slot is assigned. A single local item variable is reset to
''' Nothing before each entry is built, and each combo entry pairs a readable label with the literal
''' switch it stands for.
''' </summary>
Module DNSCMDInfo
    ''' <summary>
    ''' The result is the function's implicit return variable, so every field set inside the With
    ''' block ends up in the returned collection.
    ''' </summary>
    Public Function InitializeDNSCMDInfoData() As MyCommandItemCollection

        ' Scratch variable reused for slots 1 and 2; it is filled field by field after being reset
        ' to Nothing.
        Dim _4thCascadingMenuItem As MyCommandItem
        With InitializeDNSCMDInfoData

            ' Count drives the array size on the next line and must match the slots assigned below
            ' (0 to 2). Lowering it makes the .Item(2) assignment go out of range, and raising it
            ' without adding an item leaves an unfilled slot.
            .Count = 3

            ' ReDim takes an upper bound, so Count 3 gives bound 2 and slots 0, 1 and 2.
            ReDim .Item(.Count - 1)

            ' False here, while the Record collection, which branches into sub-collections, sets
            ' it True.
            .ExtractDataOfSelectedItemOnly = False
            ' Marks a leaf: the items below carry switches and inputs and set no
            ' SubCommandsCollection.
            .IsEndOfBranch = True
            ' -1 lies outside the valid range 0 to Count-1, so no item starts out selected.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "DNSCMD /Info"


            '1** /Info Shared Switch
            .Item(0) = _DNSCMD_Server_shared_switch.InitializeDNSCMDServerSharedSwitchData


            'INSERT  Setting combo box

            _4thCascadingMenuItem = Nothing
            _4thCascadingMenuItem.Index = 1
            _4thCascadingMenuItem.DisplayName = "Setting"
            _4thCascadingMenuItem.InputControlType = InputControlTypeEnum.ComboBox


            'Insert combo box items
            _4thCascadingMenuItem.ComboBoxItems.Count = 37
            ' Same sizing rule as the outer collection: Count 37 gives upper bound 36, matching
            ' entries 0 to 36. Adding or removing a setting needs both Count and the indices
            ' adjusted.
            ReDim _4thCascadingMenuItem.ComboBoxItems.Item(_4thCascadingMenuItem.ComboBoxItems.Count - 1)

            ' Choosing index 0 shows "Address Answer Limit" and stands for "/addressanswerlimit";
            ' labels can differ from switches, as index 34 "Transfer Connect TimeOut" maps to
            ' "/xfrconnecttimeout".
            _4thCascadingMenuItem.ComboBoxItems.Item(0).DisplayName = "Address Answer Limit"
            _4thCascadingMenuItem.ComboBoxItems.Item(0).Switch = "/addressanswerlimit"

            _4thCascadingMenuItem.ComboBoxItems.Item(1).DisplayName = "Bind Secondaries"
            _4thCascadingMenuItem.ComboBoxItems.Item(1).Switch = "/bindsecondaries"

            _4thCascadingMenuItem.ComboBoxItems.Item(2).DisplayName = "Boot Method"
            _4thCascadingMenuItem.ComboBoxItems.Item(2).Switch = "/bootmethod"

            _4thCascadingMenuItem.ComboBoxItems.Item(3).DisplayName = "Default Aging State"
            _4thCascadingMenuItem.ComboBoxItems.Item(3).Switch = "/defaultagingstate"

            _4thCascadingMenuItem.ComboBoxItems.Item(4).DisplayName = "Default No-Refresh Interval"
            _4thCascadingMenuItem.ComboBoxItems.Item(4).Switch = "/defaultnorefreshinterval"

            _4thCascadingMenuItem.ComboBoxItems.Item(5).DisplayName = "Default Refresh Interval"
            _4thCascadingMenuItem.ComboBoxItems.Item(5).Switch = "/defaultrefreshinterval"

            _4thCascadingMenuItem.ComboBoxItems.Item(6).DisplayName = "Disable Auto Reverse Zones"
            _4thCascadingMenuItem.ComboBoxItems.Item(6).Switch = "/disableautoreversezones"

            _4thCascadingMenuItem.ComboBoxItems.Item(7).DisplayName = "Disable NS Records Auto-Creation"
            _4thCascadingMenuItem.ComboBoxItems.Item(7).Switch = "/disablensrecordsautocreation"

            _4thCascadingMenuItem.ComboBoxItems.Item(8).DisplayName = "DS Polling Interval"
            _4thCascadingMenuItem.ComboBoxItems.Item(8).Switch = "/dspollinginterval"

            _4thCascadingMenuItem.ComboBoxItems.Item(9).DisplayName = "DS Tombstone Interval"
            _4thCascadingMenuItem.ComboBoxItems.Item(9).Switch = "/dstombstoneinterval"

            _4thCascadingMenuItem.ComboBoxItems.Item(10).DisplayName = "EDNS Cache Timeout"
            _4thCascadingMenuItem.ComboBoxItems.Item(10).Switch = "/ednscachetimeout"

            _4thCascadingMenuItem.ComboBoxItems.Item(11).DisplayName = "Enable EDNS Probes"
            _4thCascadingMenuItem.ComboBoxItems.Item(11).Switch = "/enableednsprobes"

            _4thCascadingMenuItem.ComboBoxItems.Item(12).DisplayName = "Enable DNSSEC"
            _4thCascadingMenuItem.ComboBoxItems.Item(12).Switch = "/enablednssec"

            _4thCascadingMenuItem.ComboBoxItems.Item(13).DisplayName = "Event Log Level"
            _4thCascadingMenuItem.ComboBoxItems.Item(13).Switch = "/eventloglevel"

            _4thCascadingMenuItem.ComboBoxItems.Item(14).DisplayName = "Forward Delegations"
            _4thCascadingMenuItem.ComboBoxItems.Item(14).Switch = "/forwarddelegations"

            _4thCascadingMenuItem.ComboBoxItems.Item(15).DisplayName = "Is Slave"
            _4thCascadingMenuItem.ComboBoxItems.Item(15).Switch = "/isslave"

            _4thCascadingMenuItem.ComboBoxItems.Item(16).DisplayName = "Local Net Priority"
            _4thCascadingMenuItem.ComboBoxItems.Item(16).Switch = "/localnetpriority"

            _4thCascadingMenuItem.ComboBoxItems.Item(17).DisplayName = "Log File Maximum Size"
            _4thCascadingMenuItem.ComboBoxItems.Item(17).Switch = "/logfilemaxsize"

            _4thCascadingMenuItem.ComboBoxItems.Item(18).DisplayName = "Log File Path"
            _4thCascadingMenuItem.ComboBoxItems.Item(18).Switch = "/logfilepath"

            _4thCascadingMenuItem.ComboBoxItems.Item(19).DisplayName = "Log IP Filter list"
            _4thCascadingMenuItem.ComboBoxItems.Item(19).Switch = "/logipfilterlist"

            _4thCascadingMenuItem.ComboBoxItems.Item(20).DisplayName = "Logging level"
            _4thCascadingMenuItem.ComboBoxItems.Item(20).Switch = "/loglevel"

            _4thCascadingMenuItem.ComboBoxItems.Item(21).DisplayName = "Maximum Cache Size"
            _4thCascadingMenuItem.ComboBoxItems.Item(21).Switch = "/maxcachesize"

            _4thCascadingMenuItem.ComboBoxItems.Item(22).DisplayName = "Maximum Cache Time To Live"
            _4thCascadingMenuItem.ComboBoxItems.Item(22).Switch = "/maxcachettl"

            _4thCascadingMenuItem.ComboBoxItems.Item(23).DisplayName = "Maximum Negative Cache Time To Live"
            _4thCascadingMenuItem.ComboBoxItems.Item(23).Switch = "/maxnegativecachettl"

            _4thCascadingMenuItem.ComboBoxItems.Item(24).DisplayName = "Name Check Flag"
            _4thCascadingMenuItem.ComboBoxItems.Item(24).Switch = "/namecheckflag"

            _4thCascadingMenuItem.ComboBoxItems.Item(25).DisplayName = "No Recursion"
            _4thCascadingMenuItem.ComboBoxItems.Item(25).Switch = "/norecursion"

            _4thCascadingMenuItem.ComboBoxItems.Item(26).DisplayName = "Recursion Retry"
            _4thCascadingMenuItem.ComboBoxItems.Item(26).Switch = "/recursionretry"

            _4thCascadingMenuItem.ComboBoxItems.Item(27).DisplayName = "Recursion Timeout"
            _4thCascadingMenuItem.ComboBoxItems.Item(27).Switch = "/recursiontimeout"

            _4thCascadingMenuItem.ComboBoxItems.Item(28).DisplayName = "Round Robin"
            _4thCascadingMenuItem.ComboBoxItems.Item(28).Switch = "/roundrobin"

            _4thCascadingMenuItem.ComboBoxItems.Item(29).DisplayName = "RPC Protocol"
            _4thCascadingMenuItem.ComboBoxItems.Item(29).Switch = "/rpcprotocol"

            _4thCascadingMenuItem.ComboBoxItems.Item(30).DisplayName = "Scavenging Interval"
            _4thCascadingMenuItem.ComboBoxItems.Item(30).Switch = "/scavenginginterval"

            _4thCascadingMenuItem.ComboBoxItems.Item(31).DisplayName = "Secure Responses"
            _4thCascadingMenuItem.ComboBoxItems.Item(31).Switch = "/secureresponses"

            _4thCascadingMenuItem.ComboBoxItems.Item(32).DisplayName = "Send Port"
            _4thCascadingMenuItem.ComboBoxItems.Item(32).Switch = "/sendport"

            _4thCascadingMenuItem.ComboBoxItems.Item(33).DisplayName = "Strict File Parsing"
            _4thCascadingMenuItem.ComboBoxItems.Item(33).Switch = "/strictfileparsing"

            _4thCascadingMenuItem.ComboBoxItems.Item(34).DisplayName = "Transfer Connect TimeOut"
            _4thCascadingMenuItem.ComboBoxItems.Item(34).Switch = "/xfrconnecttimeout"

            _4thCascadingMenuItem.ComboBoxItems.Item(35).DisplayName = "Update Options"
            _4thCascadingMenuItem.ComboBoxItems.Item(35).Switch = "/updateoptions"

            _4thCascadingMenuItem.ComboBoxItems.Item(36).DisplayName = "Write Authority NS"
            _4thCascadingMenuItem.ComboBoxItems.Item(36).Switch = "/writeauthorityns"

            _4thCascadingMenuItem.AutoQuote = True 'ComboBoxItems.Item(0).DisplayName can contain spaces

            ' Group 1 colour, the same colour used for the ordinary option items in the NodeDelete
            ' menu.
            _4thCascadingMenuItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Position 4 puts the setting before Help at 5; positions rise with the slot order.
            _4thCascadingMenuItem.SyntaxPosition = 4
            ' The Index of 1 set above matches this slot number; keep the two in step when
            ' reordering.
            .Item(1) = _4thCascadingMenuItem


            '_5th ******************************************************
            _4thCascadingMenuItem = Nothing
            ' The reset above clears the combo items, InputControlType and AutoQuote left from the
            ' Setting entry, so Help carries only the fields set here.
            _4thCascadingMenuItem.Index = 2
            _4thCascadingMenuItem.DisplayName = "Help"
            _4thCascadingMenuItem.Switch = "/?"
            ' ExecuteOnDBLClick is set only on the Help entries in these menus, alongside
            ' IsHelpItem and the help background colour.
            _4thCascadingMenuItem.ExecuteOnDBLClick = True
            _4thCascadingMenuItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            _4thCascadingMenuItem.IsHelpItem = True
            ' Highest position in the collection, so Help comes last.
            _4thCascadingMenuItem.SyntaxPosition = 5
            .Item(2) = _4thCascadingMenuItem


        End With

    End Function
End Module
