' Builds the option list for the DNSCMD /config server-property switches and returns it as one
' MyCommandItemCollection from InitializeDNSCMDConfigServerData. Entries are appended one at a
' time using two running counters. oIndex gives each entry its zero-based slot and its Index, and
' oSyntaxPosition gives its SyntaxPosition. Slot 0 is taken whole from
' _DNSCMD_Server_shared_switch.InitializeDNSCMDServerSharedSwitchData, slots 1 to 42 are the
' server properties, and slot 43 is a help entry, so the returned Count is 44. Each property entry
' is either a free-text box or a combo box whose choices pair a display label with the literal
' value that goes after the switch.
Imports Microsoft.VisualBasic

''' <summary>
''' Holds only the one builder function and declares no fields, so every call creates and fills a
''' new collection, and the caller alone holds the result.
''' </summary>
Module DNSCMDConfigServer

    ''' <summary>
    ''' Takes no arguments. Its only outside inputs are the shared-switch builder,
    ''' InitializeMyCommandItem, the SetComboBoxData and IncrementComboIndex helpers, and the two
    ''' global background colours. The collection-level settings, every entry and the final Count
    ''' are all fixed here, so the same call always yields the same 44-slot layout.
    ''' </summary>
    Function InitializeDNSCMDConfigServerData() As MyCommandItemCollection
        ' Working entry that is filled field by field, stored into the collection, and then
        ' replaced by a fresh item from InitializeMyCommandItem before the next entry starts, so
        ' no field set for one switch leaks into the next.
        Dim oItem As MyCommandItem
        ' Collection under construction. Its Item array grows by exactly one slot per entry
        ' through ReDim Preserve, and its Count is assigned only once, at the very end, from the
        ' last slot used.
        Dim oResult As MyCommandItemCollection

        oResult = New MyCommandItemCollection
        ' These collection-level settings describe the list as a whole rather than any one entry.
        ' They are the same on every call and are set before any entry is added.
        oResult.ExtractDataOfSelectedItemOnly = False
        ' Set True here. None of the entries built in this function attaches a child collection of
        ' its own.
        oResult.IsEndOfBranch = True
        ' A selected index of -1 lies below the first valid slot, 0, so the returned collection
        ' has no entry marked as selected.
        oResult.CurrentlySelectedItemIndex = -1
        oResult.ParentName = "DNSCMD Config"
        oItem = New MyCommandItem

        ' Starts at -1 so that the first increment yields slot 0. After each increment, oIndex is
        ' both the new upper bound for ReDim Preserve and the entry's Index. At the end, oIndex +
        ' 1 is the number of entries.
        Dim oIndex As Integer = -1

        ' Starts at 3 and is advanced before each entry built in this function, by 1 normally and
        ' by 2 in two places. The first property therefore gets 5 and the help entry ends at 48.
        ' The shared entry in slot 0 does not advance it, so its SyntaxPosition comes from its own
        ' builder.
        Dim oSyntaxPosition As Integer = 3

        '##################################################
        ' base 
        ' /config [ZoneName] [Property]    
        '##################################################


        '##############################################################
        ' Members of DNSCMD Config /Info - with recursion handling
        '##############################################################


        '##########################
        ' SERVER PROPERTIES
        '##########################


        'INCLUDE SOME SHARED DNSCMD_Server_DATA HERE
        '/addressanswerlimit <DWORD>

        '/bindsecondaries [ 0, 1 ]
        '       * 0-Use maximum compression. Compatible with BIND versions 4.9.4 and later only.
        '       * 1-Send one resource record per message to non-Microsoft DNS servers. Compatible with BIND versions earlier than 4.9.4. This is the default setting.

        '/bootmethod [ 0, 1, 2, 3 ]
        '      *  0-No source.
        '      *  1-Load BIND file in the DNS directory.
        '      *  2-Load from the registry.
        '      *  3-Load from Active Directory & the registry (default).

        '/defaultagingstate [ 0, 1 ]
        '      *  0-Disable scavenging (default).
        '      *  1-Enable scavenging.

        '/defaultnorefreshinterval <DWORD>
        '/defaultrefreshinterval <DWORD>

        '/disableautoreversezones [ 0, 1 ]
        '      *  0-Enable creation of autoreverse zones (default).
        '      *  1-Disable creation of autoreverse zones.

        '/disablensrecordsautocreation [ 0, 1 ]
        '      *  0-Automatically create NS records for zones hosted.
        '      *  1-Do not automatically create NS records for zones hosted

        '/dspollinginterval <DWORD>
        '/dstombstoneinterval <DWORD>

        '/ednscachetimeout <DWORD>
        '/enableednsprobes [ 0, 1 ]
        '      *  0-Disable active support for EDnsProbes.
        '      *  1-Enable active support for EDnsProbes.

        '/enablednssec [ 0, 1 ]
        '      *  0-Disable DNSSEC.
        '      *  1-Enable DNSSEC.

        '/enableglobalnamessupport [ 0, 1 ]
        '      *  0-Disable support for the GlobalNames zone.
        '      *  1-Enable support for the GlobalNames zone.

        '/enableglobalqueryblocklist [ 0, 1 ]
        '      *  0-Disable support for the global query block list.
        '      *  1-Enable support for the global query block list.

        '/eventloglevel [ 0, 1, 2, 3 ]
        '      *  0-No Logging.
        '      *  1-Log only errors.
        '      *  2-Log only errors and warnings.
        '      *  3-Log errors, warnings, and informational events (default).

        '/forwarddelegations [ 0, 1 ]
        '      *  0-Automatically send queries referring to delegated subzones to the appropriate subzone (default).
        '      *  1-Forward queries referring to the delegated subzone to the existing forwarders.

        '/forwardingtimeout <DWORD>
        '/globalqueryblocklist <blocklist>

        '/globalnamesqueryorder [ 0, 1 ]
        '       * 0-Query GlobalNames zone before querying authoritative zones
        '       * 1-Query authoritative zones before querying GlobalNames zone

        '/isslave [ 0, 1 ]
        '      *  0-No. If the forwarder does not respond, server attempts to resolve the query itself (default).
        '      *  1-Yes. If the forwarder does not respond, server sends a failure to the resolver.

        '/localnetpriority [ 0, 1 ]

        '      *  0-Return records in the order in which they are listed in the DNS database. This disables round robin, even if /roundrobin is set to 1.
        '      *  1-Return records that have similar IP network addresses first (default).

        '/logfilemaxsize
        '/logfilepath [filepath]
        '/logipfilterlist [list]
        '/loglevel [hex number]
        '       * 0x0-Do not create log (default).
        '       * 0x1-Log queries.
        '       * 0x10-Log notifications.
        '       * 0x20-Log updates.
        '       * 0xFE-Log non-queries.
        '       * 0x100-Log question transactions
        '       * 0x200-Log answers.
        '       * 0x1000-Log send packets.
        '       * 0x2000-Log receive packets.
        '       * 0x4000-Log UDP packets.
        '       * 0x8000-Log TCP packets.
        '       * 0xFFFF-Log all packets.
        '       * 0x10000-Log Active Directory write transactions.
        '       * 0x20000-Log Active Directory update transactions.
        '       * 0x1000000-Log full packets.
        '       * 0x80000000-Log write-through transactions.

        '/maxcachesize <DWORD>
        '/maxcachettl <DWORD>
        '/maxnegativecachettl <DWORD>

        '/namecheckflag [ 0, 1, 2, 3 ]
        '       * 0-Use ANSI characters that comply with IETF RFCs.
        '       * 1-Use ANSI characters that do not comply with IETF RFCs.
        '       * 2-Use multibyte UTF8 characters (default).
        '       * 3-Use all characters.

        '/norecursion [ 0, 1 ]
        '       * 0-Perform recursive resolution if requested (default). 
        '       * 1-Do not perform recursive resolution.
 
        '/recursionretry <DWORD>
        '/recursiontimeout <DWORD>

        '/roundrobin [ 0, 1 ]
        '       * 0-Disable 
        '       * 1-Enable (default)

        '/rpcprotocol [ 0, 1, 2, 3, 4 ]
        '       * 0-Disable RPC for DNS.
        '       * 1-Use TCP/IP.
        '       * 2-Use named pipes.
        '       * 3-Use LPC.
        '       * 4-Use all protocols (default).

        '/scavenginginterval <DWORD>
        '/secureresponses [ 0, 1 ]
        '       * 0-Save all name query responses to cache (default).
        '       * 1-Save only records belonging to same DNS subtree to cache.

        '/sendport <DWORD>
        '/strictfileparsing [ 0, 1 ]
        '       * 0-Continue to load on errors (default).
        '       * 1-Stop loading on error.

        '/xfrconnecttimeout <DWORD>

        '/updateoptions [DWORD]
        '       * 0x0-Do not restrict any record types.
        '       * 0x1-Exclude SOA (Start of Authority) records.
        '       * 0x2-Exclude NS (name server) records.
        '       * 0x4-Exclude delegation NS records.
        '       * 0x8-Exclude server host records.
        '       * 0x100-On secure dynamic updates, exclude SOA records.
        '       * 0x200-On secure dynamic updates, exclude root NS records.
        '       * 0x30F-On standard updates, exclude NS, SOA, & server host records. On secure dynamic update, excludes root NS and SOA records. Allows delegations and server host updates.
        '       * 0x400-On secure dynamic updates, exclude delegation NS records.
        '       * 0x800-On secure dynamic updates, exclude server host records.
        '       * 0x1000000-Exclude DS records.
        '       * 0x80000000-Disable DNS dynamic update.

        '/writeauthorityns [ 0, 1 ]
        '   * 0-Write NS records in Authority section of referrals only (default).
        '   * 1-Write NS records in Authority section of all successful authoritative responses.


        '############################################################################################################################################
        'SERVER PROPERTIES
        '############################################################################################################################################


        '/addressanswerlimit   The maximum number of A and AAAA records within a response. 
        'Data type: Registry DWORD. A minimum value of 5 and maximum value of 28 are enforced. If no value is configured or the registry value is not set, the value supplied by the DNS server is used.

        '##########################################################################################
        '/addressanswerlimit
        '##########################################################################################
        oIndex = oIndex + 1
        ' Grows the array to upper bound 0 so that slot 0 exists for the shared entry. Preserve
        ' keeps whatever the array already held, and afterwards only slot 0 is present.
        ReDim Preserve oResult.Item(oIndex)
        ' Slot 0 is a complete entry built by the shared-switch module and is stored as returned.
        ' None of its fields, including Index and SyntaxPosition, is set or checked here.
        oResult.Item(oIndex) = _DNSCMD_Server_shared_switch.InitializeDNSCMDServerSharedSwitchData()
        ' Starts the first property entry from InitializeMyCommandItem's defaults rather than from
        ' the plain New item made at the top, so every stored property entry shares the same
        ' starting values.
        oItem = InitializeMyCommandItem()

        oIndex = oIndex + 1
        ' The position jumps by 2 here, from 3 to 5, so no entry in this collection carries
        ' SyntaxPosition 4. The address answer limit entry gets Index 1 and SyntaxPosition 5.
        oSyntaxPosition = oSyntaxPosition + 2

        ' Index always equals the slot the entry is stored in, because both come from the same
        ' oIndex value. If an entry is inserted or moved, every later Index and slot shifts
        ' together.
        oItem.Index = oIndex
        oItem.DisplayName = "Address Answer Limit"
        ' Switch holds the literal switch text, leading slash included. Each property entry in
        ' this function has a distinct Switch.
        oItem.Switch = "/addressanswerlimit"
        ' A TextBox entry gets no ComboBoxItems, and this function puts no range or format limit
        ' on the text that is entered for it.
        oItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
        ' ExclusiveToAll is set True on every entry this function builds except the help entry,
        ' which leaves it at the type's default.
        oItem.ExclusiveToAll = True
        ' Every property entry takes its background from the global
        ' globalItemGroup_1_BackgroundColoR_, so changing that global recolours all 42 of them at
        ' once.
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' SyntaxPosition is read from the counter after it has been advanced for this entry, so
        ' this assignment must stay after the increment above.
        oItem.SyntaxPosition = oSyntaxPosition

        ' oIndex has already been incremented, so the new upper bound is exactly the slot about to
        ' be filled. Without the increment, the assignment below would overwrite the previous
        ' entry.
        ReDim Preserve oResult.Item(oIndex)
        ' Stores the finished entry at the slot matching its Index. Any further field change for
        ' the next switch must wait until oItem has been replaced below.
        oResult.Item(oIndex) = oItem
        ' Replacing oItem here means the next entry does not start with this entry's Switch,
        ' DisplayName, input type or choice list.
        oItem = InitializeMyCommandItem()

        '##########################################################################################
        '/bindsecondaries  DNS server will send each resource record in a separate DNS message.
        '##########################################################################################
        oIndex = oIndex + 1
        ' Bind secondaries gets Index 2 and SyntaxPosition 6. It is the first combo-box entry in
        ' the list.
        oSyntaxPosition = oSyntaxPosition + 1

        oItem.Index = oIndex
        oItem.DisplayName = "Bind Secondaries"
        oItem.Switch = "/bindsecondaries"
        ' A ComboBox entry must have its ComboBoxItems array sized and filled before the entry is
        ' stored. A later change to the list would not reach the copy already placed in the
        ' collection through this variable's next value.
        oItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox

        ' Count and the array bound are kept in step by hand: Count 2 goes with ReDim Item(1),
        ' which gives choice slots 0 and 1. If a choice is added, both numbers must change
        ' together.
        oItem.ComboBoxItems.Count = 2
        ' Plain ReDim, without Preserve, starts a fresh choices array, so the list holds only the
        ' choices assigned below.
        ReDim oItem.ComboBoxItems.Item(1)
        oItem.ComboBoxItems.Item(0).DisplayName = "0-Use maximum compression. Compatible with BIND versions 4.9.4 and later only."
        ' Each choice's Switch is the literal value that goes with /bindsecondaries, here "0". Its
        ' DisplayName begins with the same value followed by a dash.
        oItem.ComboBoxItems.Item(0).Switch = "0"
        oItem.ComboBoxItems.Item(1).DisplayName = "1-Send one resource record per message to non-Microsoft DNS servers. Compatible with BIND versions earlier than 4.9.4. This is the default setting."
        oItem.ComboBoxItems.Item(1).Switch = "1"
        oItem.ExclusiveToAll = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = oSyntaxPosition

        ' This is the same append step as every other entry: the array grows to oIndex + 1 slots
        ' and keeps all earlier entries.
        ReDim Preserve oResult.Item(oIndex)
        oResult.Item(oIndex) = oItem
        oItem = InitializeMyCommandItem()

        '##########################################################################################
        '/bootmethod
        '##########################################################################################
        oIndex = oIndex + 1
        ' Boot method gets Index 3 and SyntaxPosition 7.
        oSyntaxPosition = oSyntaxPosition + 1

        oItem.Index = oIndex
        oItem.DisplayName = "Boot Method"
        oItem.Switch = "/bootmethod"
        oItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox

        ' Four choices give bound 3. Choice slot n carries Switch "n", so slot 3 gives "3".
        oItem.ComboBoxItems.Count = 4
        ReDim oItem.ComboBoxItems.Item(3)
        oItem.ComboBoxItems.Item(0).DisplayName = "0-No source."
        oItem.ComboBoxItems.Item(0).Switch = "0"
        oItem.ComboBoxItems.Item(1).DisplayName = "1-Load BIND file in the DNS directory."
        oItem.ComboBoxItems.Item(1).Switch = "1"
        oItem.ComboBoxItems.Item(2).DisplayName = "2-Load from the registry."
        oItem.ComboBoxItems.Item(2).Switch = "2"
        oItem.ComboBoxItems.Item(3).DisplayName = "3-Load from Active Directory & the registry (default)."
        oItem.ComboBoxItems.Item(3).Switch = "3"
        oItem.ExclusiveToAll = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = oSyntaxPosition

        ReDim Preserve oResult.Item(oIndex)
        oResult.Item(oIndex) = oItem
        oItem = InitializeMyCommandItem()

        '##########################################################################################
        '/defaultagingstate
        '##########################################################################################
        oIndex = oIndex + 1
        ' Default aging state gets Index 4 and SyntaxPosition 8.
        oSyntaxPosition = oSyntaxPosition + 1

        oItem.Index = oIndex
        oItem.DisplayName = "Default Aging State"
        oItem.Switch = "/defaultagingstate"
        oItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox

        oItem.ComboBoxItems.Count = 2
        ReDim oItem.ComboBoxItems.Item(1)
        oItem.ComboBoxItems.Item(0).DisplayName = "0-Disable scavenging (default)."
        oItem.ComboBoxItems.Item(0).Switch = "0"
        oItem.ComboBoxItems.Item(1).DisplayName = "1-Enable scavenging."
        oItem.ComboBoxItems.Item(1).Switch = "1"
        oItem.ExclusiveToAll = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = oSyntaxPosition

        ReDim Preserve oResult.Item(oIndex)
        oResult.Item(oIndex) = oItem
        oItem = InitializeMyCommandItem()


        '##########################################################################################
        '##########################################################################################
        oIndex = oIndex + 1
        ' Default no-refresh interval gets Index 5 and SyntaxPosition 9. It is a free-text value,
        ' so no choice list is built.
        oSyntaxPosition = oSyntaxPosition + 1

        oItem.Index = oIndex
        oItem.DisplayName = "Default No Refresh Interval"
        oItem.Switch = "/defaultnorefreshinterval"
        oItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
        oItem.ExclusiveToAll = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = oSyntaxPosition

        ReDim Preserve oResult.Item(oIndex)
        oResult.Item(oIndex) = oItem
        oItem = InitializeMyCommandItem()

        '##########################################################################################
        '##########################################################################################
        oIndex = oIndex + 1
        ' Default refresh interval gets Index 6 and SyntaxPosition 10.
        oSyntaxPosition = oSyntaxPosition + 1

        oItem.Index = oIndex
        oItem.DisplayName = "Default Refresh Interval"
        oItem.Switch = "/defaultrefreshinterval"
        oItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
        oItem.ExclusiveToAll = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = oSyntaxPosition

        ReDim Preserve oResult.Item(oIndex)
        oResult.Item(oIndex) = oItem
        oItem = InitializeMyCommandItem()

        '##########################################################################################
        '##########################################################################################
        oIndex = oIndex + 1
        ' Disable auto-reverse zones gets Index 7 and SyntaxPosition 11.
        oSyntaxPosition = oSyntaxPosition + 1

        oItem.Index = oIndex
        oItem.DisplayName = "Disable Auto-Reverse Zones"
        oItem.Switch = "/disableautoreversezones"
        oItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox

        oItem.ComboBoxItems.Count = 2
        ReDim oItem.ComboBoxItems.Item(1)
        oItem.ComboBoxItems.Item(0).DisplayName = "0-Enable creation of autoreverse zones (default)."
        oItem.ComboBoxItems.Item(0).Switch = "0"
        oItem.ComboBoxItems.Item(1).DisplayName = "1-Disable creation of autoreverse zones."
        oItem.ComboBoxItems.Item(1).Switch = "1"
        oItem.ExclusiveToAll = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = oSyntaxPosition

        ReDim Preserve oResult.Item(oIndex)
        oResult.Item(oIndex) = oItem
        oItem = InitializeMyCommandItem()

        '##########################################################################################
        '##########################################################################################
        oIndex = oIndex + 1
        ' Disable NS records auto-creation gets Index 8 and SyntaxPosition 12.
        oSyntaxPosition = oSyntaxPosition + 1

        oItem.Index = oIndex
        oItem.DisplayName = "Disable NS Records Auto-Creation"
        oItem.Switch = "/disablensrecordsautocreation"
        oItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox

        oItem.ComboBoxItems.Count = 2
        ReDim oItem.ComboBoxItems.Item(1)
        oItem.ComboBoxItems.Item(0).DisplayName = "0-Automatically create NS records for zones hosted."
        oItem.ComboBoxItems.Item(0).Switch = "0"
        oItem.ComboBoxItems.Item(1).DisplayName = "1-Do not automatically create NS records for zones hosted"
        oItem.ComboBoxItems.Item(1).Switch = "1"
        oItem.ExclusiveToAll = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = oSyntaxPosition

        ReDim Preserve oResult.Item(oIndex)
        oResult.Item(oIndex) = oItem
        oItem = InitializeMyCommandItem()

        '##########################################################################################
        '##########################################################################################
        oIndex = oIndex + 1
        ' DS polling interval gets Index 9 and SyntaxPosition 13.
        oSyntaxPosition = oSyntaxPosition + 1

        oItem.Index = oIndex
        oItem.DisplayName = "DS Polling Interval"
        oItem.Switch = "/dspollinginterval"
        oItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
        oItem.ExclusiveToAll = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = oSyntaxPosition

        ReDim Preserve oResult.Item(oIndex)
        oResult.Item(oIndex) = oItem
        oItem = InitializeMyCommandItem()

        '##########################################################################################
        '##########################################################################################
        oIndex = oIndex + 1
        ' DS tombstone interval gets Index 10 and SyntaxPosition 14.
        oSyntaxPosition = oSyntaxPosition + 1

        oItem.Index = oIndex
        oItem.DisplayName = "DS Tombstone Interval"
        oItem.Switch = "/dstombstoneinterval"
        oItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
        oItem.ExclusiveToAll = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = oSyntaxPosition

        ReDim Preserve oResult.Item(oIndex)
        oResult.Item(oIndex) = oItem
        oItem = InitializeMyCommandItem()

        '##########################################################################################
        '##########################################################################################
        oIndex = oIndex + 1
        ' EDNS cache timeout gets Index 11 and SyntaxPosition 15.
        oSyntaxPosition = oSyntaxPosition + 1

        oItem.Index = oIndex
        oItem.DisplayName = "EDNS Cache Timeout"
        oItem.Switch = "/ednscachetimeout"
        oItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
        oItem.ExclusiveToAll = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = oSyntaxPosition

        ReDim Preserve oResult.Item(oIndex)
        oResult.Item(oIndex) = oItem
        oItem = InitializeMyCommandItem()

        '##########################################################################################
        '##########################################################################################
        oIndex = oIndex + 1
        ' Enable EDNS probes gets Index 12 and SyntaxPosition 16.
        oSyntaxPosition = oSyntaxPosition + 1

        oItem.Index = oIndex
        oItem.DisplayName = "Enable EDNS Probes"
        oItem.Switch = "/enableednsprobes"
        oItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox

        oItem.ComboBoxItems.Count = 2
        ReDim oItem.ComboBoxItems.Item(1)
        oItem.ComboBoxItems.Item(0).DisplayName = "0-Disable active support for EDnsProbes."
        oItem.ComboBoxItems.Item(0).Switch = "0"
        oItem.ComboBoxItems.Item(1).DisplayName = "1-Enable active support for EDnsProbes."
        oItem.ComboBoxItems.Item(1).Switch = "1"
        oItem.ExclusiveToAll = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = oSyntaxPosition

        ReDim Preserve oResult.Item(oIndex)
        oResult.Item(oIndex) = oItem
        oItem = InitializeMyCommandItem()

        '##########################################################################################
        '##########################################################################################
        oIndex = oIndex + 1
        ' Enable DNSSEC gets Index 13 and SyntaxPosition 17.
        oSyntaxPosition = oSyntaxPosition + 1

        oItem.Index = oIndex
        oItem.DisplayName = "Enable DNSSEC"
        oItem.Switch = "/enablednssec"
        oItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox

        oItem.ComboBoxItems.Count = 2
        ReDim oItem.ComboBoxItems.Item(1)
        oItem.ComboBoxItems.Item(0).DisplayName = "0-Disable DNSSEC."
        oItem.ComboBoxItems.Item(0).Switch = "0"
        oItem.ComboBoxItems.Item(1).DisplayName = "1-Enable DNSSEC."
        oItem.ComboBoxItems.Item(1).Switch = "1"
        oItem.ExclusiveToAll = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = oSyntaxPosition

        ReDim Preserve oResult.Item(oIndex)
        oResult.Item(oIndex) = oItem
        oItem = InitializeMyCommandItem()

        '##########################################################################################
        '##########################################################################################
        oIndex = oIndex + 1
        ' Enable global names support gets Index 14 and SyntaxPosition 18. It is the first entry
        ' whose choices are added through SetComboBoxData rather than by writing the array
        ' directly.
        oSyntaxPosition = oSyntaxPosition + 1

        oItem.Index = oIndex
        oItem.DisplayName = "Enable global names support"
        oItem.Switch = "/enableglobalnamessupport"
        oItem.ExclusiveToAll = True
        oItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox
        ' AutoQuote is set only on the three entries that use SetComboBoxData. The directly filled
        ' combo entries and the text entries leave it at the InitializeMyCommandItem default.
        oItem.AutoQuote = True

        ' The (True, True) call comes before the two SetComboBoxData calls, and its result is not
        ' used. Each later IncrementComboIndex(False, False) is evaluated as an argument just
        ' before its own SetComboBoxData call, so the two choices receive the index values that
        ' helper returns in turn.
        IncrementComboIndex(True, True)
        ' Unlike the directly filled lists, this label has no leading value and dash. This
        ' function neither assigns ComboBoxItems.Count nor ReDims the choices array for this
        ' entry.
        SetComboBoxData(oItem.ComboBoxItems, "Disable support for the GlobalNames zone", "0", IncrementComboIndex(False, False))
        ' The order of these two calls decides which index each choice receives from
        ' IncrementComboIndex. Swapping the lines changes which position holds "0" and which holds
        ' "1".
        SetComboBoxData(oItem.ComboBoxItems, "Enable support for the GlobalNames zone", "1", IncrementComboIndex(False, False))

        ' ForceTextValueColorToSwitchColor is set on the same three helper-built entries only.
        oItem.ForceTextValueColorToSwitchColor = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = oSyntaxPosition

        ReDim Preserve oResult.Item(oIndex)
        oResult.Item(oIndex) = oItem
        oItem = InitializeMyCommandItem()

        '##########################################################################################
        '##########################################################################################
        oIndex = oIndex + 1
        ' Enable global query blocklist gets Index 15, but its SyntaxPosition jumps by 2, from 18
        ' to 20. Position 19 is therefore not used by any entry here, and every later position is
        ' one higher than a step of 1 would give.
        oSyntaxPosition = oSyntaxPosition + 2

        oItem.Index = oIndex
        oItem.DisplayName = "Enable global query blocklist"
        oItem.Switch = "/enableglobalqueryblocklist"
        oItem.ExclusiveToAll = True
        oItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox
        oItem.AutoQuote = True

        ' Same three-call pattern as the global names entry: for each helper-built entry, the
        ' (True, True) call comes first, followed by one (False, False) call per choice.
        IncrementComboIndex(True, True)
        SetComboBoxData(oItem.ComboBoxItems, "Disable support for the global query block list", "0", IncrementComboIndex(False, False))
        SetComboBoxData(oItem.ComboBoxItems, "Enable support for the global query block list", "1", IncrementComboIndex(False, False))

        oItem.ForceTextValueColorToSwitchColor = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = oSyntaxPosition

        ReDim Preserve oResult.Item(oIndex)
        oResult.Item(oIndex) = oItem
        oItem = InitializeMyCommandItem()

        '##########################################################################################
        '##########################################################################################
        oIndex = oIndex + 1
        ' Event log level gets Index 16 and SyntaxPosition 21.
        oSyntaxPosition = oSyntaxPosition + 1

        oItem.Index = oIndex
        oItem.DisplayName = "Event Log Level"
        oItem.Switch = "/eventloglevel"
        oItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox

        ' Four choices, "0" to "3", so Count is 4 and the bound is 3.
        oItem.ComboBoxItems.Count = 4
        ReDim oItem.ComboBoxItems.Item(3)
        oItem.ComboBoxItems.Item(0).DisplayName = "0-No Logging."
        oItem.ComboBoxItems.Item(0).Switch = "0"
        oItem.ComboBoxItems.Item(1).DisplayName = "1-Log only errors."
        oItem.ComboBoxItems.Item(1).Switch = "1"
        oItem.ComboBoxItems.Item(2).DisplayName = "2-Log only errors and warnings."
        oItem.ComboBoxItems.Item(2).Switch = "2"
        oItem.ComboBoxItems.Item(3).DisplayName = "3-Log errors, warnings, and informational events (default)."
        oItem.ComboBoxItems.Item(3).Switch = "3"
        oItem.ExclusiveToAll = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = oSyntaxPosition

        ReDim Preserve oResult.Item(oIndex)
        oResult.Item(oIndex) = oItem
        oItem = InitializeMyCommandItem()

        '##########################################################################################
        '##########################################################################################
        oIndex = oIndex + 1
        ' Forward delegations gets Index 17 and SyntaxPosition 22.
        oSyntaxPosition = oSyntaxPosition + 1

        oItem.Index = oIndex
        oItem.DisplayName = "Forward Delegations"
        oItem.Switch = "/forwarddelegations"
        oItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox

        oItem.ComboBoxItems.Count = 2
        ReDim oItem.ComboBoxItems.Item(1)
        oItem.ComboBoxItems.Item(0).DisplayName = "0-Automatically send queries referring to delegated subzones to the appropriate subzone (default)."
        oItem.ComboBoxItems.Item(0).Switch = "0"
        oItem.ComboBoxItems.Item(1).DisplayName = "1-Forward queries referring to the delegated subzone to the existing forwarders."
        oItem.ComboBoxItems.Item(1).Switch = "1"
        oItem.ExclusiveToAll = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = oSyntaxPosition

        ReDim Preserve oResult.Item(oIndex)
        oResult.Item(oIndex) = oItem
        oItem = InitializeMyCommandItem()

        '##########################################################################################
        '##########################################################################################
        oIndex = oIndex + 1
        ' Forwarding timeout gets Index 18 and SyntaxPosition 23.
        oSyntaxPosition = oSyntaxPosition + 1

        oItem.Index = oIndex
        oItem.DisplayName = "Forwarding Timeout"
        oItem.Switch = "/forwardingtimeout"
        oItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
        oItem.ExclusiveToAll = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = oSyntaxPosition

        ReDim Preserve oResult.Item(oIndex)
        oResult.Item(oIndex) = oItem
        oItem = InitializeMyCommandItem()

        '##########################################################################################
        '##########################################################################################
        oIndex = oIndex + 1
        ' Global query block list gets Index 19 and SyntaxPosition 24.
        oSyntaxPosition = oSyntaxPosition + 1

        oItem.Index = oIndex
        oItem.DisplayName = "Global query blocklist"
        oItem.Switch = "/globalqueryblocklist"
        ' The block list takes the names typed into a text box; an empty box clears the list.
        oItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
        oItem.ExclusiveToAll = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = oSyntaxPosition

        ReDim Preserve oResult.Item(oIndex)
        oResult.Item(oIndex) = oItem
        oItem = InitializeMyCommandItem()

        '##########################################################################################
        '##########################################################################################
        oIndex = oIndex + 1
        ' Global names query order gets Index 20 and SyntaxPosition 25. It is the third and last
        ' entry whose choices come from SetComboBoxData.
        oSyntaxPosition = oSyntaxPosition + 1

        oItem.Index = oIndex
        oItem.DisplayName = "Global names query order"
        oItem.Switch = "/globalnamesqueryorder"
        oItem.ExclusiveToAll = True
        oItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox
        oItem.AutoQuote = True

        IncrementComboIndex(True, True)
        SetComboBoxData(oItem.ComboBoxItems, "Query GlobalNames zone before querying authoritative zones", "0", IncrementComboIndex(False, False))
        SetComboBoxData(oItem.ComboBoxItems, "Query authoritative zones before querying GlobalNames zone", "1", IncrementComboIndex(False, False))

        oItem.ForceTextValueColorToSwitchColor = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = oSyntaxPosition

        ReDim Preserve oResult.Item(oIndex)
        oResult.Item(oIndex) = oItem
        oItem = InitializeMyCommandItem()

        '##########################################################################################
        '##########################################################################################
        oIndex = oIndex + 1
        ' Is slave gets Index 21 and SyntaxPosition 26.
        oSyntaxPosition = oSyntaxPosition + 1

        oItem.Index = oIndex
        oItem.DisplayName = "Is Slave"
        oItem.Switch = "/isslave"
        oItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox

        oItem.ComboBoxItems.Count = 2
        ReDim oItem.ComboBoxItems.Item(1)
        oItem.ComboBoxItems.Item(0).DisplayName = "0-No. If the forwarder does not respond, server attempts to resolve the query itself (default)."
        oItem.ComboBoxItems.Item(0).Switch = "0"
        oItem.ComboBoxItems.Item(1).DisplayName = "1-Yes. If the forwarder does not respond, server sends a failure to the resolver."
        oItem.ComboBoxItems.Item(1).Switch = "1"
        oItem.ExclusiveToAll = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = oSyntaxPosition

        ReDim Preserve oResult.Item(oIndex)
        oResult.Item(oIndex) = oItem
        oItem = InitializeMyCommandItem()

        '##########################################################################################
        '##########################################################################################
        oIndex = oIndex + 1
        ' Local net priority gets Index 22 and SyntaxPosition 27.
        oSyntaxPosition = oSyntaxPosition + 1

        oItem.Index = oIndex
        oItem.DisplayName = "Local Net Priority"
        oItem.Switch = "/localnetpriority"
        oItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox

        oItem.ComboBoxItems.Count = 2
        ReDim oItem.ComboBoxItems.Item(1)
        oItem.ComboBoxItems.Item(0).DisplayName = "0-Return records in the order in which they are listed in the DNS database. "
        oItem.ComboBoxItems.Item(0).Switch = "0"
        oItem.ComboBoxItems.Item(1).DisplayName = "1-Return records that have similar IP network addresses first (default)."
        oItem.ComboBoxItems.Item(1).Switch = "1"
        oItem.ExclusiveToAll = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = oSyntaxPosition

        ReDim Preserve oResult.Item(oIndex)
        oResult.Item(oIndex) = oItem
        oItem = InitializeMyCommandItem()

        '##########################################################################################
        '##########################################################################################
        oIndex = oIndex + 1
        ' Log file maximum size gets Index 23 and SyntaxPosition 28.
        oSyntaxPosition = oSyntaxPosition + 1

        oItem.Index = oIndex
        oItem.DisplayName = "Log File Maximum Size"
        oItem.Switch = "/logfilemaxsize"
        oItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
        oItem.ExclusiveToAll = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = oSyntaxPosition

        ReDim Preserve oResult.Item(oIndex)
        oResult.Item(oIndex) = oItem
        oItem = InitializeMyCommandItem()

        '##########################################################################################
        '##########################################################################################
        oIndex = oIndex + 1
        ' Log file path gets Index 24 and SyntaxPosition 29.
        oSyntaxPosition = oSyntaxPosition + 1

        oItem.Index = oIndex
        oItem.DisplayName = "Log File Path"
        oItem.Switch = "/logfilepath"
        oItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
        ' This is the only entry in this function that sets BrowseDialogType, pairing its text box
        ' with the Folder type. Because oItem is replaced after it is stored, the setting does not
        ' carry over into the next entry.
        oItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        oItem.ExclusiveToAll = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = oSyntaxPosition

        ReDim Preserve oResult.Item(oIndex)
        oResult.Item(oIndex) = oItem
        oItem = InitializeMyCommandItem()

        '##########################################################################################
        '##########################################################################################
        oIndex = oIndex + 1
        ' Log IP filter list gets Index 25 and SyntaxPosition 30.
        oSyntaxPosition = oSyntaxPosition + 1

        oItem.Index = oIndex
        oItem.DisplayName = "Log IP Filter List"
        oItem.Switch = "/logipfilterlist"
        oItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
        oItem.ExclusiveToAll = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = oSyntaxPosition

        ReDim Preserve oResult.Item(oIndex)
        oResult.Item(oIndex) = oItem
        oItem = InitializeMyCommandItem()

        '##########################################################################################
        '##########################################################################################
        oIndex = oIndex + 1
        ' Logging level gets Index 26 and SyntaxPosition 31.
        oSyntaxPosition = oSyntaxPosition + 1

        oItem.Index = oIndex
        oItem.DisplayName = "Logging level"
        oItem.Switch = "/loglevel"
        oItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox

        ' Sixteen choices give bound 15. This entry and the update options entry are the two lists
        ' whose values are hexadecimal strings rather than small decimal digits.
        oItem.ComboBoxItems.Count = 16
        ReDim oItem.ComboBoxItems.Item(15)
        oItem.ComboBoxItems.Item(0).DisplayName = "0x0-Do not create log (default)."
        ' Switch values are kept as literal hex text such as "0x0", not converted to numbers, so
        ' the entry carries exactly the string shown in its label.
        oItem.ComboBoxItems.Item(0).Switch = "0x0"
        oItem.ComboBoxItems.Item(1).DisplayName = "0x1-Log queries."
        oItem.ComboBoxItems.Item(1).Switch = "0x1"
        oItem.ComboBoxItems.Item(2).DisplayName = "0x10-Log notifications."
        oItem.ComboBoxItems.Item(2).Switch = "0x10"
        oItem.ComboBoxItems.Item(3).DisplayName = "0x20-Log updates."
        oItem.ComboBoxItems.Item(3).Switch = "0x20"
        oItem.ComboBoxItems.Item(4).DisplayName = "0xFE-Log non-queries."
        ' Some listed values already span others in the same list. 0xFE includes the single bits
        ' 0x10 and 0x20, and 0xFFFF includes every listed value from 0x1 up to 0x8000, 0xFE among
        ' them.
        oItem.ComboBoxItems.Item(4).Switch = "0xFE"
        oItem.ComboBoxItems.Item(5).DisplayName = "0x100-Log question transactions"
        oItem.ComboBoxItems.Item(5).Switch = "0x100"
        oItem.ComboBoxItems.Item(6).DisplayName = "0x200-Log answers."
        oItem.ComboBoxItems.Item(6).Switch = "0x200"
        oItem.ComboBoxItems.Item(7).DisplayName = "0x1000-Log send packets."
        oItem.ComboBoxItems.Item(7).Switch = "0x1000"
        oItem.ComboBoxItems.Item(8).DisplayName = "0x2000-Log receive packets."
        oItem.ComboBoxItems.Item(8).Switch = "0x2000"
        oItem.ComboBoxItems.Item(9).DisplayName = "0x4000-Log UDP packets."
        oItem.ComboBoxItems.Item(9).Switch = "0x4000"
        oItem.ComboBoxItems.Item(10).DisplayName = "0x8000-Log TCP packets."
        oItem.ComboBoxItems.Item(10).Switch = "0x8000"
        oItem.ComboBoxItems.Item(11).DisplayName = "0xFFFF-Log all packets."
        oItem.ComboBoxItems.Item(11).Switch = "0xFFFF"
        oItem.ComboBoxItems.Item(12).DisplayName = "0x10000-Log Active Directory write transactions."
        oItem.ComboBoxItems.Item(12).Switch = "0x10000"
        oItem.ComboBoxItems.Item(13).DisplayName = "0x20000-Log Active Directory update transactions."
        oItem.ComboBoxItems.Item(13).Switch = "0x20000"
        oItem.ComboBoxItems.Item(14).DisplayName = "0x1000000-Log full packets."
        oItem.ComboBoxItems.Item(14).Switch = "0x1000000"
        oItem.ComboBoxItems.Item(15).DisplayName = "0x80000000-Log write-through transactions."
        ' 0x80000000 is the largest listed value. Because it stays a string here, it never has to
        ' fit a signed 32-bit Integer, whose largest value is 0x7FFFFFFF.
        oItem.ComboBoxItems.Item(15).Switch = "0x80000000"

        oItem.ExclusiveToAll = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = oSyntaxPosition

        ReDim Preserve oResult.Item(oIndex)
        oResult.Item(oIndex) = oItem
        oItem = InitializeMyCommandItem()

        '##########################################################################################
        '##########################################################################################
        oIndex = oIndex + 1
        ' Maximum cache size gets Index 27 and SyntaxPosition 32.
        oSyntaxPosition = oSyntaxPosition + 1

        oItem.Index = oIndex
        oItem.DisplayName = "Maximum Cache Size"
        oItem.Switch = "/maxcachesize"
        oItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
        oItem.ExclusiveToAll = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = oSyntaxPosition

        ReDim Preserve oResult.Item(oIndex)
        oResult.Item(oIndex) = oItem
        oItem = InitializeMyCommandItem()

        '##########################################################################################
        '##########################################################################################
        oIndex = oIndex + 1
        ' Maximum cache TTL gets Index 28 and SyntaxPosition 33.
        oSyntaxPosition = oSyntaxPosition + 1

        oItem.Index = oIndex
        oItem.DisplayName = "Maximum Cache TTL"
        oItem.Switch = "/maxcachettl"
        oItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
        oItem.ExclusiveToAll = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = oSyntaxPosition

        ReDim Preserve oResult.Item(oIndex)
        oResult.Item(oIndex) = oItem
        oItem = InitializeMyCommandItem()

        '##########################################################################################
        '##########################################################################################
        oIndex = oIndex + 1
        ' Maximum negative cache TTL gets Index 29 and SyntaxPosition 34.
        oSyntaxPosition = oSyntaxPosition + 1

        oItem.Index = oIndex
        oItem.DisplayName = "Maximum Negative Cache TTL"
        oItem.Switch = "/maxnegativecachettl"
        oItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
        oItem.ExclusiveToAll = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = oSyntaxPosition

        ReDim Preserve oResult.Item(oIndex)
        oResult.Item(oIndex) = oItem
        oItem = InitializeMyCommandItem()

        '##########################################################################################
        '##########################################################################################
        oIndex = oIndex + 1
        ' Name check flag gets Index 30 and SyntaxPosition 35.
        oSyntaxPosition = oSyntaxPosition + 1

        oItem.Index = oIndex
        oItem.DisplayName = "Name Check Flag"
        oItem.Switch = "/namecheckflag"
        oItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox

        ' Four choices with bound 3; choice slot 2 carries Switch "2".
        oItem.ComboBoxItems.Count = 4
        ReDim oItem.ComboBoxItems.Item(3)
        oItem.ComboBoxItems.Item(0).DisplayName = "0-Use ANSI characters that comply with IETF RFCs."
        oItem.ComboBoxItems.Item(0).Switch = "0"
        oItem.ComboBoxItems.Item(1).DisplayName = "1-Use ANSI characters that do not comply with IETF RFCs."
        oItem.ComboBoxItems.Item(1).Switch = "1"
        oItem.ComboBoxItems.Item(2).DisplayName = "2-Use multibyte UTF8 characters (default)."
        oItem.ComboBoxItems.Item(2).Switch = "2"
        oItem.ComboBoxItems.Item(3).DisplayName = "3-Use all characters."
        oItem.ComboBoxItems.Item(3).Switch = "3"
        oItem.ExclusiveToAll = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = oSyntaxPosition

        ReDim Preserve oResult.Item(oIndex)
        oResult.Item(oIndex) = oItem
        oItem = InitializeMyCommandItem()

        '##########################################################################################
        '##########################################################################################
        oIndex = oIndex + 1
        ' No recursion gets Index 31 and SyntaxPosition 36.
        oSyntaxPosition = oSyntaxPosition + 1

        oItem.Index = oIndex
        oItem.DisplayName = "No Recursion"
        oItem.Switch = "/norecursion"
        oItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox

        oItem.ComboBoxItems.Count = 2
        ReDim oItem.ComboBoxItems.Item(1)
        oItem.ComboBoxItems.Item(0).DisplayName = "0-Perform recursive resolution if requested (default). "
        oItem.ComboBoxItems.Item(0).Switch = "0"
        oItem.ComboBoxItems.Item(1).DisplayName = "1-Do not perform recursive resolution."
        oItem.ComboBoxItems.Item(1).Switch = "1"
        oItem.ExclusiveToAll = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = oSyntaxPosition

        ReDim Preserve oResult.Item(oIndex)
        oResult.Item(oIndex) = oItem
        oItem = InitializeMyCommandItem()

        '##########################################################################################
        '##########################################################################################
        oIndex = oIndex + 1
        ' Recursion retry gets Index 32 and SyntaxPosition 37.
        oSyntaxPosition = oSyntaxPosition + 1

        oItem.Index = oIndex
        oItem.DisplayName = "Recursion Retry"
        oItem.Switch = "/recursionretry"
        oItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
        oItem.ExclusiveToAll = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = oSyntaxPosition

        ReDim Preserve oResult.Item(oIndex)
        oResult.Item(oIndex) = oItem
        oItem = InitializeMyCommandItem()

        '##########################################################################################
        '##########################################################################################
        oIndex = oIndex + 1
        ' Recursion timeout gets Index 33 and SyntaxPosition 38.
        oSyntaxPosition = oSyntaxPosition + 1

        oItem.Index = oIndex
        oItem.DisplayName = "Recursion Timeout"
        oItem.Switch = "/recursiontimeout"
        oItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
        oItem.ExclusiveToAll = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = oSyntaxPosition

        ReDim Preserve oResult.Item(oIndex)
        oResult.Item(oIndex) = oItem
        oItem = InitializeMyCommandItem()

        '##########################################################################################
        '##########################################################################################
        oIndex = oIndex + 1
        ' Round robin gets Index 34 and SyntaxPosition 39.
        oSyntaxPosition = oSyntaxPosition + 1

        oItem.Index = oIndex
        oItem.DisplayName = "Round Robin"
        oItem.Switch = "/roundrobin"
        oItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox

        oItem.ComboBoxItems.Count = 2
        ReDim oItem.ComboBoxItems.Item(1)
        oItem.ComboBoxItems.Item(0).DisplayName = "0-Disable "
        oItem.ComboBoxItems.Item(0).Switch = "0"
        oItem.ComboBoxItems.Item(1).DisplayName = "1-Enable (default)"
        oItem.ComboBoxItems.Item(1).Switch = "1"
        oItem.ExclusiveToAll = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = oSyntaxPosition

        ReDim Preserve oResult.Item(oIndex)
        oResult.Item(oIndex) = oItem
        oItem = InitializeMyCommandItem()

        '##########################################################################################
        '##########################################################################################
        oIndex = oIndex + 1
        ' RPC protocol gets Index 35 and SyntaxPosition 40.
        oSyntaxPosition = oSyntaxPosition + 1

        oItem.Index = oIndex
        oItem.DisplayName = "RPC Protocol"
        oItem.Switch = "/rpcprotocol"
        oItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox

        ' Five choices, the longest of the decimal lists, so Count is 5 and the bound is 4; choice
        ' slot 4 gives Switch "4".
        oItem.ComboBoxItems.Count = 5
        ReDim oItem.ComboBoxItems.Item(4)
        oItem.ComboBoxItems.Item(0).DisplayName = "0-Disable RPC for DNS."
        oItem.ComboBoxItems.Item(0).Switch = "0"
        oItem.ComboBoxItems.Item(1).DisplayName = "1-Use TCP/IP."
        oItem.ComboBoxItems.Item(1).Switch = "1"
        oItem.ComboBoxItems.Item(2).DisplayName = "2-Use named pipes."
        oItem.ComboBoxItems.Item(2).Switch = "2"
        oItem.ComboBoxItems.Item(3).DisplayName = "3-Use LPC."
        oItem.ComboBoxItems.Item(3).Switch = "3"
        oItem.ComboBoxItems.Item(4).DisplayName = "4-Use all protocols (default)."
        oItem.ComboBoxItems.Item(4).Switch = "4"
        oItem.ExclusiveToAll = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = oSyntaxPosition

        ReDim Preserve oResult.Item(oIndex)
        oResult.Item(oIndex) = oItem
        oItem = InitializeMyCommandItem()

        '##########################################################################################
        '##########################################################################################
        oIndex = oIndex + 1
        ' Scavenging interval gets Index 36 and SyntaxPosition 41.
        oSyntaxPosition = oSyntaxPosition + 1

        oItem.Index = oIndex
        oItem.DisplayName = "Scavenging Interval"
        oItem.Switch = "/scavenginginterval"
        oItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
        oItem.ExclusiveToAll = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = oSyntaxPosition

        ReDim Preserve oResult.Item(oIndex)
        oResult.Item(oIndex) = oItem
        oItem = InitializeMyCommandItem()

        '##########################################################################################
        '##########################################################################################
        oIndex = oIndex + 1
        ' Secure responses gets Index 37 and SyntaxPosition 42.
        oSyntaxPosition = oSyntaxPosition + 1

        oItem.Index = oIndex
        oItem.DisplayName = "Secure Responses"
        oItem.Switch = "/secureresponses"
        oItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox

        oItem.ComboBoxItems.Count = 2
        ReDim oItem.ComboBoxItems.Item(1)
        oItem.ComboBoxItems.Item(0).DisplayName = "0-Save all name query responses to cache (default)."
        oItem.ComboBoxItems.Item(0).Switch = "0"
        oItem.ComboBoxItems.Item(1).DisplayName = "1-Save only records belonging to same DNS subtree to cache."
        oItem.ComboBoxItems.Item(1).Switch = "1"
        oItem.ExclusiveToAll = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = oSyntaxPosition

        ReDim Preserve oResult.Item(oIndex)
        oResult.Item(oIndex) = oItem
        oItem = InitializeMyCommandItem()

        '##########################################################################################
        '##########################################################################################
        oIndex = oIndex + 1
        ' Send port gets Index 38 and SyntaxPosition 43. It is a free-text entry, and no port
        ' range is checked here.
        oSyntaxPosition = oSyntaxPosition + 1

        oItem.Index = oIndex
        oItem.DisplayName = "Send Port"
        oItem.Switch = "/sendport"
        oItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
        oItem.ExclusiveToAll = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = oSyntaxPosition

        ReDim Preserve oResult.Item(oIndex)
        oResult.Item(oIndex) = oItem
        oItem = InitializeMyCommandItem()

        '##########################################################################################
        '##########################################################################################
        oIndex = oIndex + 1
        ' Strict file parsing gets Index 39 and SyntaxPosition 44.
        oSyntaxPosition = oSyntaxPosition + 1

        oItem.Index = oIndex
        oItem.DisplayName = "Strict File Parsing"
        oItem.Switch = "/strictfileparsing"
        oItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox

        oItem.ComboBoxItems.Count = 2
        ReDim oItem.ComboBoxItems.Item(1)
        oItem.ComboBoxItems.Item(0).DisplayName = "0-Continue to load on errors (default)."
        oItem.ComboBoxItems.Item(0).Switch = "0"
        oItem.ComboBoxItems.Item(1).DisplayName = "1-Stop loading on error."
        oItem.ComboBoxItems.Item(1).Switch = "1"
        oItem.ExclusiveToAll = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = oSyntaxPosition

        ReDim Preserve oResult.Item(oIndex)
        oResult.Item(oIndex) = oItem
        oItem = InitializeMyCommandItem()

        '##########################################################################################
        '##########################################################################################
        oIndex = oIndex + 1
        ' Transfer connection timeout gets Index 40 and SyntaxPosition 45.
        oSyntaxPosition = oSyntaxPosition + 1

        oItem.Index = oIndex
        oItem.DisplayName = "Transfer Connection Timeout"
        oItem.Switch = "/xfrconnecttimeout"
        oItem.InputControlType = Declarations.InputControlTypeEnum.TextBox
        oItem.ExclusiveToAll = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = oSyntaxPosition

        ReDim Preserve oResult.Item(oIndex)
        oResult.Item(oIndex) = oItem
        oItem = InitializeMyCommandItem()

        '##########################################################################################
        '##########################################################################################
        oIndex = oIndex + 1
        ' Update options gets Index 41 and SyntaxPosition 46.
        oSyntaxPosition = oSyntaxPosition + 1

        oItem.Index = oIndex
        oItem.DisplayName = "Update Options"
        oItem.Switch = "/updateoptions"
        oItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox

        ' Twelve choices give bound 11. As with the logging level, the values are kept as hex
        ' strings.
        oItem.ComboBoxItems.Count = 12
        ReDim oItem.ComboBoxItems.Item(11)
        oItem.ComboBoxItems.Item(0).DisplayName = "0x0-Do not restrict any record types."
        oItem.ComboBoxItems.Item(0).Switch = "0x0"
        oItem.ComboBoxItems.Item(1).DisplayName = "0x1-Exclude SOA (Start of Authority) records."
        oItem.ComboBoxItems.Item(1).Switch = "0x1"
        oItem.ComboBoxItems.Item(2).DisplayName = "0x2-Exclude NS (name server) records."
        oItem.ComboBoxItems.Item(2).Switch = "0x2"
        oItem.ComboBoxItems.Item(3).DisplayName = "0x4-Exclude delegation NS records."
        oItem.ComboBoxItems.Item(3).Switch = "0x4"
        oItem.ComboBoxItems.Item(4).DisplayName = "0x8-Exclude server host records."
        oItem.ComboBoxItems.Item(4).Switch = "0x8"
        oItem.ComboBoxItems.Item(5).DisplayName = "0x100-On secure dynamic updates, exclude SOA records."
        oItem.ComboBoxItems.Item(5).Switch = "0x100"
        oItem.ComboBoxItems.Item(6).DisplayName = "0x200-On secure dynamic updates, exclude root NS records."
        oItem.ComboBoxItems.Item(6).Switch = "0x200"
        oItem.ComboBoxItems.Item(7).DisplayName = "0x30F-On standard updates, exclude NS, SOA, & server host records. On secure dynamic update, excludes root NS and SOA records. Allows delegations and server host updates."
        ' 0x30F is itself a sum of values listed beside it: 0x1 + 0x2 + 0x4 + 0x8 + 0x100 + 0x200
        ' = 0x30F.
        oItem.ComboBoxItems.Item(7).Switch = "0x30F"
        oItem.ComboBoxItems.Item(8).DisplayName = "0x400-On secure dynamic updates, exclude delegation NS records."
        oItem.ComboBoxItems.Item(8).Switch = "0x400"
        oItem.ComboBoxItems.Item(9).DisplayName = "0x800-On secure dynamic updates, exclude server host records."
        oItem.ComboBoxItems.Item(9).Switch = "0x800"
        oItem.ComboBoxItems.Item(10).DisplayName = "0x1000000-Exclude DS records."
        oItem.ComboBoxItems.Item(10).Switch = "0x1000000"
        oItem.ComboBoxItems.Item(11).DisplayName = "0x80000000-Disable DNS dynamic update."
        oItem.ComboBoxItems.Item(11).Switch = "0x80000000"
        oItem.ExclusiveToAll = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = oSyntaxPosition

        ReDim Preserve oResult.Item(oIndex)
        oResult.Item(oIndex) = oItem
        oItem = InitializeMyCommandItem()

        '##########################################################################################
        '##########################################################################################
        oIndex = oIndex + 1
        ' Write authority NS gets Index 42 and SyntaxPosition 47. It is the last property entry.
        oSyntaxPosition = oSyntaxPosition + 1

        oItem.Index = oIndex
        oItem.DisplayName = "Write Authority Name Server"
        oItem.Switch = "/writeauthorityns"
        oItem.InputControlType = Declarations.InputControlTypeEnum.ComboBox

        oItem.ComboBoxItems.Count = 2
        ReDim oItem.ComboBoxItems.Item(1)
        oItem.ComboBoxItems.Item(0).DisplayName = "0-Write NS records in Authority section of referrals only (default)."
        oItem.ComboBoxItems.Item(0).Switch = "0"
        oItem.ComboBoxItems.Item(1).DisplayName = "1-Write NS records in Authority section of all successful authoritative responses."
        oItem.ComboBoxItems.Item(1).Switch = "1"
        oItem.ExclusiveToAll = True
        oItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItem.SyntaxPosition = oSyntaxPosition

        ReDim Preserve oResult.Item(oIndex)
        ' oItem is not replaced after this store, because the help entry is built in its own
        ' variable.
        oResult.Item(oIndex) = oItem

        '##########################################################################################
        ' HELP ITEM
        '##########################################################################################
        Dim oTempItem As MyCommandItem
        ' The help entry is built with New instead of InitializeMyCommandItem, so it starts from
        ' the type's own defaults. It sets no InputControlType, ExclusiveToAll or choice list.
        oTempItem = New MyCommandItem

        oIndex = oIndex + 1
        ' Help takes Index 43 and SyntaxPosition 48, after every property, so it remains the last
        ' slot and the highest position in the collection.
        oSyntaxPosition = oSyntaxPosition + 1
        oTempItem.Index = oIndex
        oTempItem.DisplayName = "Help"
        oTempItem.Switch = "/?"
        ' ExecuteOnDBLClick and IsHelpItem are set only on this entry among those built in this
        ' function.
        oTempItem.ExecuteOnDBLClick = True
        ' The help entry's background comes from a separate global,
        ' globalHelpItemBackgroundColoR_, rather than the group-1 colour used by every property
        ' entry.
        oTempItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        oTempItem.IsHelpItem = True
        oTempItem.SyntaxPosition = oSyntaxPosition

        ' This is the final growth of the array, to upper bound 43, which is 44 slots.
        ReDim Preserve oResult.Item(oIndex)
        oResult.Item(oIndex) = oTempItem

        ' Count is set once, here, from the last slot: 43 + 1 = 44. Any entry appended later must
        ' come before this line so that the count includes it.
        oResult.Count = oIndex + 1
        ' The caller receives the only reference to this collection, since the module keeps no
        ' copy of its own.
        Return oResult
    End Function
    
End Module
