''' <summary>
''' Builds the scope-level command menu as a MyCommandItemCollection, with one entry per command
''' keyword grouped as add, delete, initiate, set and show commands, followed by list, dump and
''' help. A single function fills an array of entries one at a time, using a running counter as both
''' the array bound and the entry index. Each entry links to a child collection produced by an
''' initializer in another module, so building this menu also builds every menu beneath it.
''' Collection-wide settings are made before the first entry and Count is set after the last, then
''' the finished collection is returned.
''' </summary>
Module Netsh_DHCP_Server_V4_Scope

    ''' <summary>
    ''' Returns a freshly built collection on every call. The module holds no field to cache it in,
    ''' so each call runs the whole sequence again, including every sub-command initializer listed
    ''' below.
    ''' </summary>
    Public Function InitializeNetshDHCPServerV4ScopeData() As MyCommandItemCollection
        Dim CMDIC As MyCommandItemCollection = Nothing
        ' Both selection settings apply to the collection as a whole, so they are set once, before
        ' any entry exists, and no entry block below changes them.
        CMDIC.ExtractDataOfSelectedItemOnly = True
        ' -1 means no entry is selected yet, because valid entry indexes start at 0.
        CMDIC.CurrentlySelectedItemIndex = -1

        ' cnt starts at -1 so the first increment yields 0. After each increment it is both the
        ' index of the entry being filled and the upper bound passed to ReDim, so those two must
        ' stay in step.
        Dim cnt As Integer = -1
        ' Every entry in this menu gets the same syntax position, so all scope commands sit at one
        ' level of the command line. Changing this value moves all of them together.
        Dim spstn As Integer = 8

        ' First entry: cnt moves from -1 to 0, so the ReDim below creates a one-element array and
        ' this command lands at index 0, the position its Index field records.
        cnt = cnt + 1
        ' Preserve keeps the entries already filled. A plain ReDim would reset them and leave only
        ' the newest item populated. Each grow copies the array, which is acceptable for a menu of
        ' this size.
        ReDim Preserve CMDIC.Item(cnt)
        CMDIC.Item(cnt).DisplayName = "add exclude range"
        CMDIC.Item(cnt).Description = "Add a range of exclusion IP addresses to the scope"
        CMDIC.Item(cnt).SyntaxPosition = spstn
        ' Switch holds the keyword exactly as it is written in the command, such as excluderange
        ' as one word. DisplayName is only the label shown in the list, so the two may differ.
        CMDIC.Item(cnt).Switch = "add excluderange"
        ' Index is set from the running counter, so it always equals the entry's position in the
        ' array. Inserting or reordering entries renumbers everything after them, so nothing
        ' elsewhere should rely on a fixed index for a given command.
        CMDIC.Item(cnt).Index = cnt
        ' Visual Basic calls a parameterless function even without parentheses, so each
        ' sub-command collection is built here, while this menu is built. Several entries below
        ' call the same initializer as another entry.
        CMDIC.Item(cnt).SubCommandsCollection = DHCP_Server_V4_Scope_Add_ExcludeRange.InitializeNetshDHCPServerV4ScopeAddExcludeRangeData

        ' Each block from here repeats the same order: increment cnt, grow the array, fill the
        ' fields, set Index, attach sub-commands. Skipping the increment would overwrite the
        ' previous entry, and assigning fields before the ReDim would index one past the end of
        ' the array.
        cnt = cnt + 1
        ReDim Preserve CMDIC.Item(cnt)
        ' Entries that omit FullName or Description leave those fields at the item type's default,
        ' while later entries assign an empty string explicitly. Code that reads these fields may
        ' meet either form.
        CMDIC.Item(cnt).DisplayName = "add IP range"
        CMDIC.Item(cnt).SyntaxPosition = spstn
        CMDIC.Item(cnt).Switch = "add iprange"
        CMDIC.Item(cnt).Index = cnt
        ' The three add commands at indexes 0 to 2 each call a different initializer, one from
        ' each add module.
        CMDIC.Item(cnt).SubCommandsCollection = DHCP_Server_V4_Scope_Add_IPRange.InitializeNetshDHCPServerV4ScopeAddIPRangeData

        cnt = cnt + 1
        ReDim Preserve CMDIC.Item(cnt)
        CMDIC.Item(cnt).DisplayName = "add reserved IP"
        CMDIC.Item(cnt).SyntaxPosition = spstn
        CMDIC.Item(cnt).Switch = "add reservedip"
        CMDIC.Item(cnt).Index = cnt
        CMDIC.Item(cnt).SubCommandsCollection = DHCP_Server_V4_Scope_Add_ReservedIP.InitializeNetshDHCPServerV4ScopeAddReservedIPData

        ' The delete entries fill FullName with a spelled-out label, since DisplayName uses the
        ' short form del. This group starts at index 3 and runs to index 8.
        cnt = cnt + 1
        ReDim Preserve CMDIC.Item(cnt)
        CMDIC.Item(cnt).DisplayName = "del exclude range"
        CMDIC.Item(cnt).FullName = "Delete exclude range"
        CMDIC.Item(cnt).SyntaxPosition = spstn
        CMDIC.Item(cnt).Switch = "delete excluderange"
        CMDIC.Item(cnt).Index = cnt
        ' delete excluderange takes its collection from the add exclude range initializer, the
        ' same call used for index 0, so both entries receive what that initializer returns.
        CMDIC.Item(cnt).SubCommandsCollection = DHCP_Server_V4_Scope_Add_ExcludeRange.InitializeNetshDHCPServerV4ScopeAddExcludeRangeData

        cnt = cnt + 1
        ReDim Preserve CMDIC.Item(cnt)
        CMDIC.Item(cnt).DisplayName = "del IP range"
        CMDIC.Item(cnt).FullName = "Delete IP range"
        CMDIC.Item(cnt).SyntaxPosition = spstn
        CMDIC.Item(cnt).Switch = "delete iprange"
        CMDIC.Item(cnt).Index = cnt
        ' delete iprange is also given the add exclude range collection, not the add IP range
        ' collection attached at index 1, so changing that initializer affects indexes 0, 3 and 4
        ' together.
        CMDIC.Item(cnt).SubCommandsCollection = DHCP_Server_V4_Scope_Add_ExcludeRange.InitializeNetshDHCPServerV4ScopeAddExcludeRangeData

        cnt = cnt + 1
        ReDim Preserve CMDIC.Item(cnt)
        CMDIC.Item(cnt).DisplayName = "del option value"
        CMDIC.Item(cnt).FullName = "Delete option value"
        CMDIC.Item(cnt).SyntaxPosition = spstn
        CMDIC.Item(cnt).Switch = "delete optionvalue"
        CMDIC.Item(cnt).Index = cnt
        ' From here each remaining delete entry (option value, reserved IP, reserved option value,
        ' lease) calls an initializer from a delete module of matching name.
        CMDIC.Item(cnt).SubCommandsCollection = DHCP_Server_V4_Scope_Delete_OptionValue.InitializeNetshDHCPServerV4ScopeDeleteOptionValueData

        cnt = cnt + 1
        ReDim Preserve CMDIC.Item(cnt)
        CMDIC.Item(cnt).DisplayName = "del reserved IP"
        CMDIC.Item(cnt).FullName = "Delete reserved IP"
        CMDIC.Item(cnt).SyntaxPosition = spstn
        CMDIC.Item(cnt).Switch = "delete reservedip"
        CMDIC.Item(cnt).Index = cnt
        CMDIC.Item(cnt).SubCommandsCollection = DHCP_Server_V4_Scope_Delete_ReservedIP.InitializeNetshDHCPServerV4ScopeDeleteReservedIPData

        cnt = cnt + 1
        ReDim Preserve CMDIC.Item(cnt)
        CMDIC.Item(cnt).DisplayName = "del reserved OV"
        CMDIC.Item(cnt).FullName = "Delete reserved option value"
        CMDIC.Item(cnt).SyntaxPosition = spstn
        CMDIC.Item(cnt).Switch = "delete reservedoptionvalue"
        CMDIC.Item(cnt).Index = cnt
        CMDIC.Item(cnt).SubCommandsCollection = DHCP_Server_V4_Scope_Delete_ReservedOV.InitializeNetshDHCPServerV4ScopeDeleteReservedOVData

        cnt = cnt + 1
        ReDim Preserve CMDIC.Item(cnt)
        CMDIC.Item(cnt).DisplayName = "del lease"
        CMDIC.Item(cnt).FullName = "Delete lease"
        CMDIC.Item(cnt).SyntaxPosition = spstn
        CMDIC.Item(cnt).Switch = "delete lease"
        CMDIC.Item(cnt).Index = cnt
        CMDIC.Item(cnt).SubCommandsCollection = DHCP_Server_V4_Scope_Delete_Lease.InitializeNetshDHCPServerV4ScopeDeleteLeaseData

        ' The single initiate command sits at index 9, between the delete and set groups.
        ' Inserting a command anywhere earlier in the list shifts this index and every later one.
        cnt = cnt + 1
        ReDim Preserve CMDIC.Item(cnt)
        CMDIC.Item(cnt).DisplayName = "init reconcile"
        CMDIC.Item(cnt).FullName = "Initiate reconcile"
        ' Three entries set a non-empty Description: add exclude range, this one and set state.
        ' All others leave it unset or assign an empty string.
        CMDIC.Item(cnt).Description = "Check and reconciles the scope database"
        CMDIC.Item(cnt).SyntaxPosition = spstn
        CMDIC.Item(cnt).Switch = "initiate reconcile"
        CMDIC.Item(cnt).Index = cnt
        CMDIC.Item(cnt).SubCommandsCollection = DHCP_Server_V4_Scope_Initiate_Reconcile.InitializeNetshDHCPServerV4ScopeInitiateReconcileData

        ' From set comment at index 10 through show NP at index 37, every entry assigns FullName
        ' and Description explicitly, with an empty string where no text is given. List, Dump and
        ' Help at the end leave both unset.
        cnt = cnt + 1
        ReDim Preserve CMDIC.Item(cnt)
        CMDIC.Item(cnt).DisplayName = "set comment"
        CMDIC.Item(cnt).FullName = ""
        CMDIC.Item(cnt).Description = ""
        CMDIC.Item(cnt).SyntaxPosition = spstn
        CMDIC.Item(cnt).Switch = "set comment"
        CMDIC.Item(cnt).Index = cnt
        CMDIC.Item(cnt).SubCommandsCollection = DHCP_Server_V4_Scope_Set_Comment.InitializeNetshDHCPServerV4ScopeSetCommentData

        cnt = cnt + 1
        ReDim Preserve CMDIC.Item(cnt)
        CMDIC.Item(cnt).DisplayName = "set name"
        CMDIC.Item(cnt).FullName = ""
        CMDIC.Item(cnt).Description = ""
        CMDIC.Item(cnt).SyntaxPosition = spstn
        CMDIC.Item(cnt).Switch = "set name"
        CMDIC.Item(cnt).Index = cnt
        ' The set name initializer is also attached to set napprofile at index 17, so this
        ' collection feeds two entries.
        CMDIC.Item(cnt).SubCommandsCollection = DHCP_Server_V4_Scope_Set_Name.InitializeNetshDHCPServerV4ScopeSetNameData

        cnt = cnt + 1
        ReDim Preserve CMDIC.Item(cnt)
        CMDIC.Item(cnt).DisplayName = "set optionvalue"
        CMDIC.Item(cnt).FullName = ""
        CMDIC.Item(cnt).Description = ""
        CMDIC.Item(cnt).SyntaxPosition = spstn
        CMDIC.Item(cnt).Switch = "set optionvalue"
        CMDIC.Item(cnt).Index = cnt
        CMDIC.Item(cnt).SubCommandsCollection = DHCP_Server_V4_Scope_Set_OptionValue.InitializeNetshDHCPServerV4ScopeSetOptionValueData

        cnt = cnt + 1
        ReDim Preserve CMDIC.Item(cnt)
        CMDIC.Item(cnt).DisplayName = "set reserved OV"
        CMDIC.Item(cnt).FullName = "Set reserved option value"
        CMDIC.Item(cnt).Description = ""
        CMDIC.Item(cnt).SyntaxPosition = spstn
        CMDIC.Item(cnt).Switch = "set reservedoptionvalue"
        CMDIC.Item(cnt).Index = cnt
        CMDIC.Item(cnt).SubCommandsCollection = DHCP_Server_V4_Scope_Set_ReservedOptionValue.InitializeNetshDHCPServerV4ScopeSetReservedOptionValueData

        ' set scope is one of four entries fed by the dump initializer, together with set
        ' defaultnapprofile, list and dump. Altering that initializer changes all four menus at
        ' once.
        cnt = cnt + 1
        ReDim Preserve CMDIC.Item(cnt)
        CMDIC.Item(cnt).DisplayName = "set scope"
        CMDIC.Item(cnt).FullName = ""
        CMDIC.Item(cnt).Description = ""
        CMDIC.Item(cnt).SyntaxPosition = spstn
        CMDIC.Item(cnt).Switch = "set scope"
        CMDIC.Item(cnt).Index = cnt
        ' The parentheses here make no difference; the call behaves the same as the
        ' unparenthesised calls elsewhere.
        CMDIC.Item(cnt).SubCommandsCollection = DHCP_Server_V4_Scope_Dump.InitializeNetshDHCPServerV4ScopeDumpData()

        cnt = cnt + 1
        ReDim Preserve CMDIC.Item(cnt)
        CMDIC.Item(cnt).DisplayName = "set state"
        CMDIC.Item(cnt).FullName = ""
        CMDIC.Item(cnt).Description = "Activate/De-activate the current scope"
        CMDIC.Item(cnt).SyntaxPosition = spstn
        CMDIC.Item(cnt).Switch = "set state"
        CMDIC.Item(cnt).Index = cnt
        CMDIC.Item(cnt).SubCommandsCollection = DHCP_Server_V4_Scope_Set_State.InitializeNetshDHCPServerV4ScopeSetStateData

        cnt = cnt + 1
        ReDim Preserve CMDIC.Item(cnt)
        CMDIC.Item(cnt).DisplayName = "set super scope"
        CMDIC.Item(cnt).FullName = ""
        CMDIC.Item(cnt).Description = ""
        CMDIC.Item(cnt).SyntaxPosition = spstn
        CMDIC.Item(cnt).Switch = "set superscope"
        CMDIC.Item(cnt).Index = cnt
        CMDIC.Item(cnt).SubCommandsCollection = DHCP_Server_V4_Scope_Set_Superscope.InitializeNetshDHCPServerV4ScopeSetSuperscopeData

        cnt = cnt + 1
        ReDim Preserve CMDIC.Item(cnt)
        CMDIC.Item(cnt).DisplayName = "set NAP profile"
        CMDIC.Item(cnt).FullName = ""
        CMDIC.Item(cnt).Description = ""
        CMDIC.Item(cnt).SyntaxPosition = spstn
        CMDIC.Item(cnt).Switch = "set napprofile"
        CMDIC.Item(cnt).Index = cnt
        ' set napprofile receives the set name initializer's collection, the same source as set
        ' name at index 11, so both menus change together whenever that initializer changes.
        CMDIC.Item(cnt).SubCommandsCollection = DHCP_Server_V4_Scope_Set_Name.InitializeNetshDHCPServerV4ScopeSetNameData

        cnt = cnt + 1
        ReDim Preserve CMDIC.Item(cnt)
        CMDIC.Item(cnt).DisplayName = "set def NAP profile"
        CMDIC.Item(cnt).FullName = "Set default NAP profile"
        CMDIC.Item(cnt).Description = ""
        CMDIC.Item(cnt).SyntaxPosition = spstn
        CMDIC.Item(cnt).Switch = "set defaultnapprofile"
        CMDIC.Item(cnt).Index = cnt
        ' set defaultnapprofile at index 18 is the one dump-initializer entry called without
        ' parentheses; the other three use them.
        CMDIC.Item(cnt).SubCommandsCollection = DHCP_Server_V4_Scope_Dump.InitializeNetshDHCPServerV4ScopeDumpData

        cnt = cnt + 1
        ReDim Preserve CMDIC.Item(cnt)
        CMDIC.Item(cnt).DisplayName = "set NAP state"
        CMDIC.Item(cnt).FullName = ""
        CMDIC.Item(cnt).Description = ""
        CMDIC.Item(cnt).SyntaxPosition = spstn
        CMDIC.Item(cnt).Switch = "set napstate"
        CMDIC.Item(cnt).Index = cnt
        ' set napstate, set dnsconfig, set delayoffer and set nameprotection each call an
        ' initializer from a set module of matching name.
        CMDIC.Item(cnt).SubCommandsCollection = DHCP_Server_V4_Scope_Set_NAPState.InitializeNetshDHCPServerV4ScopeSetNAPStateData

        cnt = cnt + 1
        ReDim Preserve CMDIC.Item(cnt)
        CMDIC.Item(cnt).DisplayName = "set DNS config"
        CMDIC.Item(cnt).FullName = "Set DNS configuration"
        CMDIC.Item(cnt).Description = ""
        CMDIC.Item(cnt).SyntaxPosition = spstn
        CMDIC.Item(cnt).Switch = "set dnsconfig"
        CMDIC.Item(cnt).Index = cnt
        CMDIC.Item(cnt).SubCommandsCollection = DHCP_Server_V4_Scope_Set_DNSConfig.InitializeNetshDHCPServerV4ScopeSetDNSConfigData

        cnt = cnt + 1
        ReDim Preserve CMDIC.Item(cnt)
        CMDIC.Item(cnt).DisplayName = "set delay offer"
        CMDIC.Item(cnt).FullName = ""
        CMDIC.Item(cnt).Description = ""
        CMDIC.Item(cnt).SyntaxPosition = spstn
        CMDIC.Item(cnt).Switch = "set delayoffer"
        CMDIC.Item(cnt).Index = cnt
        CMDIC.Item(cnt).SubCommandsCollection = DHCP_Server_V4_Scope_Set_DelayOffer.InitializeNetshDHCPServerV4ScopeSetDelayOfferData

        cnt = cnt + 1
        ReDim Preserve CMDIC.Item(cnt)
        CMDIC.Item(cnt).DisplayName = "set name protection"
        CMDIC.Item(cnt).FullName = "set name Protection"
        CMDIC.Item(cnt).Description = ""
        CMDIC.Item(cnt).SyntaxPosition = spstn
        CMDIC.Item(cnt).Switch = "set nameprotection"
        CMDIC.Item(cnt).Index = cnt
        CMDIC.Item(cnt).SubCommandsCollection = DHCP_Server_V4_Scope_Set_NameProtection.InitializeNetshDHCPServerV4ScopeSetNameProtectionData

        ' The show group starts here at index 23 and runs to show NP at index 37, fifteen entries
        ' in all.
        cnt = cnt + 1
        ReDim Preserve CMDIC.Item(cnt)
        CMDIC.Item(cnt).DisplayName = "show clients"
        CMDIC.Item(cnt).FullName = ""
        CMDIC.Item(cnt).Description = ""
        CMDIC.Item(cnt).SyntaxPosition = spstn
        CMDIC.Item(cnt).Switch = "show clients"
        CMDIC.Item(cnt).Index = cnt
        CMDIC.Item(cnt).SubCommandsCollection = DHCP_Server_V4_Scope_Show_Clients.InitializeNetshDHCPServerV4ScopeShowClientsData

        cnt = cnt + 1
        ReDim Preserve CMDIC.Item(cnt)
        CMDIC.Item(cnt).DisplayName = "show clients v5"
        CMDIC.Item(cnt).FullName = ""
        CMDIC.Item(cnt).Description = ""
        CMDIC.Item(cnt).SyntaxPosition = spstn
        CMDIC.Item(cnt).Switch = "show clientsv5"
        CMDIC.Item(cnt).Index = cnt
        ' show clientsv5 reuses the show clients initializer from index 23 rather than one of its
        ' own, so the two entries share a source.
        CMDIC.Item(cnt).SubCommandsCollection = DHCP_Server_V4_Scope_Show_Clients.InitializeNetshDHCPServerV4ScopeShowClientsData

        cnt = cnt + 1
        ReDim Preserve CMDIC.Item(cnt)
        CMDIC.Item(cnt).DisplayName = "show excl range"
        CMDIC.Item(cnt).FullName = "Show exclude range"
        CMDIC.Item(cnt).Description = ""
        CMDIC.Item(cnt).SyntaxPosition = spstn
        CMDIC.Item(cnt).Switch = "show excluderange"
        CMDIC.Item(cnt).Index = cnt
        ' The show exclude range initializer supplies this entry and nine more show entries:
        ' iprange, reservedip, scope, state, napprofile, clientsvq, napstate, delayoffer and
        ' nameprotection. Changing it changes all ten menus.
        CMDIC.Item(cnt).SubCommandsCollection = DHCP_Server_V4_Scope_Show_ExcludeRange.InitializeNetshDHCPServerV4ScopeShowExcludeRangeData

        cnt = cnt + 1
        ReDim Preserve CMDIC.Item(cnt)
        CMDIC.Item(cnt).DisplayName = "show IP range"
        CMDIC.Item(cnt).FullName = ""
        CMDIC.Item(cnt).Description = ""
        CMDIC.Item(cnt).SyntaxPosition = spstn
        CMDIC.Item(cnt).Switch = "show iprange"
        CMDIC.Item(cnt).Index = cnt
        CMDIC.Item(cnt).SubCommandsCollection = DHCP_Server_V4_Scope_Show_ExcludeRange.InitializeNetshDHCPServerV4ScopeShowExcludeRangeData

        cnt = cnt + 1
        ReDim Preserve CMDIC.Item(cnt)
        CMDIC.Item(cnt).DisplayName = "show OV"
        CMDIC.Item(cnt).FullName = "Show option value"
        CMDIC.Item(cnt).Description = ""
        CMDIC.Item(cnt).SyntaxPosition = spstn
        CMDIC.Item(cnt).Switch = "show optionvalue"
        CMDIC.Item(cnt).Index = cnt
        ' Of the fifteen show entries, five use initializers other than show exclude range:
        ' clients, clientsv5, optionvalue, reservedoptionvalue and dnsconfig.
        CMDIC.Item(cnt).SubCommandsCollection = DHCP_Server_V4_Scope_Show_OptionValue.InitializeNetshDHCPServerV4ScopeShowOptionValueData

        cnt = cnt + 1
        ReDim Preserve CMDIC.Item(cnt)
        ' DisplayName abbreviates to rsv IP while FullName spells the label out, and Switch keeps
        ' the one-word keyword reservedip.
        CMDIC.Item(cnt).DisplayName = "show rsv IP"
        CMDIC.Item(cnt).FullName = "Show reserved IP address"
        CMDIC.Item(cnt).Description = ""
        CMDIC.Item(cnt).SyntaxPosition = spstn
        CMDIC.Item(cnt).Switch = "show reservedip"
        CMDIC.Item(cnt).Index = cnt
        CMDIC.Item(cnt).SubCommandsCollection = DHCP_Server_V4_Scope_Show_ExcludeRange.InitializeNetshDHCPServerV4ScopeShowExcludeRangeData

        cnt = cnt + 1
        ReDim Preserve CMDIC.Item(cnt)
        CMDIC.Item(cnt).DisplayName = "show rsv OV"
        CMDIC.Item(cnt).FullName = "Show reserved option value"
        CMDIC.Item(cnt).Description = ""
        CMDIC.Item(cnt).SyntaxPosition = spstn
        CMDIC.Item(cnt).Switch = "show reservedoptionvalue"
        CMDIC.Item(cnt).Index = cnt
        CMDIC.Item(cnt).SubCommandsCollection = DHCP_Server_V4_Scope_Show_ReservedOptionValue.InitializeNetshDHCPServerV4ScopeShowReservedOptionValueData

        cnt = cnt + 1
        ReDim Preserve CMDIC.Item(cnt)
        CMDIC.Item(cnt).DisplayName = "show scope"
        CMDIC.Item(cnt).FullName = ""
        CMDIC.Item(cnt).Description = ""
        CMDIC.Item(cnt).SyntaxPosition = spstn
        CMDIC.Item(cnt).Switch = "show scope"
        CMDIC.Item(cnt).Index = cnt
        CMDIC.Item(cnt).SubCommandsCollection = DHCP_Server_V4_Scope_Show_ExcludeRange.InitializeNetshDHCPServerV4ScopeShowExcludeRangeData

        cnt = cnt + 1
        ReDim Preserve CMDIC.Item(cnt)
        CMDIC.Item(cnt).DisplayName = "show state"
        CMDIC.Item(cnt).FullName = ""
        CMDIC.Item(cnt).Description = ""
        CMDIC.Item(cnt).SyntaxPosition = spstn
        CMDIC.Item(cnt).Switch = "show state"
        CMDIC.Item(cnt).Index = cnt
        CMDIC.Item(cnt).SubCommandsCollection = DHCP_Server_V4_Scope_Show_ExcludeRange.InitializeNetshDHCPServerV4ScopeShowExcludeRangeData

        cnt = cnt + 1
        ReDim Preserve CMDIC.Item(cnt)
        CMDIC.Item(cnt).DisplayName = "show NAP profile"
        CMDIC.Item(cnt).FullName = ""
        CMDIC.Item(cnt).Description = ""
        CMDIC.Item(cnt).SyntaxPosition = spstn
        CMDIC.Item(cnt).Switch = "show napprofile"
        CMDIC.Item(cnt).Index = cnt
        CMDIC.Item(cnt).SubCommandsCollection = DHCP_Server_V4_Scope_Show_ExcludeRange.InitializeNetshDHCPServerV4ScopeShowExcludeRangeData

        cnt = cnt + 1
        ReDim Preserve CMDIC.Item(cnt)
        CMDIC.Item(cnt).DisplayName = "show clients VQ"
        CMDIC.Item(cnt).FullName = ""
        CMDIC.Item(cnt).Description = ""
        CMDIC.Item(cnt).SyntaxPosition = spstn
        CMDIC.Item(cnt).Switch = "show clientsvq"
        CMDIC.Item(cnt).Index = cnt
        CMDIC.Item(cnt).SubCommandsCollection = DHCP_Server_V4_Scope_Show_ExcludeRange.InitializeNetshDHCPServerV4ScopeShowExcludeRangeData

        cnt = cnt + 1
        ReDim Preserve CMDIC.Item(cnt)
        CMDIC.Item(cnt).DisplayName = "show NAP state"
        CMDIC.Item(cnt).FullName = ""
        CMDIC.Item(cnt).Description = ""
        CMDIC.Item(cnt).SyntaxPosition = spstn
        CMDIC.Item(cnt).Switch = "show napstate"
        CMDIC.Item(cnt).Index = cnt
        CMDIC.Item(cnt).SubCommandsCollection = DHCP_Server_V4_Scope_Show_ExcludeRange.InitializeNetshDHCPServerV4ScopeShowExcludeRangeData

        cnt = cnt + 1
        ReDim Preserve CMDIC.Item(cnt)
        CMDIC.Item(cnt).DisplayName = "show DNS config"
        CMDIC.Item(cnt).FullName = ""
        CMDIC.Item(cnt).Description = ""
        CMDIC.Item(cnt).SyntaxPosition = spstn
        CMDIC.Item(cnt).Switch = "show dnsconfig"
        CMDIC.Item(cnt).Index = cnt
        CMDIC.Item(cnt).SubCommandsCollection = DHCP_Server_V4_Scope_Show_DNSConfig.InitializeNetshDHCPServerV4ScopeShowDNSConfigData

        cnt = cnt + 1
        ReDim Preserve CMDIC.Item(cnt)
        CMDIC.Item(cnt).DisplayName = "show delay offer"
        CMDIC.Item(cnt).FullName = ""
        CMDIC.Item(cnt).Description = ""
        CMDIC.Item(cnt).SyntaxPosition = spstn
        CMDIC.Item(cnt).Switch = "show delayoffer"
        CMDIC.Item(cnt).Index = cnt
        CMDIC.Item(cnt).SubCommandsCollection = DHCP_Server_V4_Scope_Show_ExcludeRange.InitializeNetshDHCPServerV4ScopeShowExcludeRangeData

        cnt = cnt + 1
        ReDim Preserve CMDIC.Item(cnt)
        CMDIC.Item(cnt).DisplayName = "show NP"
        CMDIC.Item(cnt).FullName = "Show name protection"
        CMDIC.Item(cnt).Description = ""
        CMDIC.Item(cnt).SyntaxPosition = spstn
        CMDIC.Item(cnt).Switch = "show nameprotection"
        CMDIC.Item(cnt).Index = cnt
        CMDIC.Item(cnt).SubCommandsCollection = DHCP_Server_V4_Scope_Show_ExcludeRange.InitializeNetshDHCPServerV4ScopeShowExcludeRangeData

        ' list sits at index 38, right after the show group. List, Dump and Help are the last
        ' three entries and belong to none of the add, delete, set or show groups.
        cnt = cnt + 1
        ReDim Preserve CMDIC.Item(cnt)
        ' Like add IP range and add reserved IP, the last three entries set neither FullName nor
        ' Description.
        CMDIC.Item(cnt).DisplayName = "list"
        CMDIC.Item(cnt).SyntaxPosition = spstn
        CMDIC.Item(cnt).Switch = "list"
        CMDIC.Item(cnt).Index = cnt
        CMDIC.Item(cnt).SubCommandsCollection = DHCP_Server_V4_Scope_Dump.InitializeNetshDHCPServerV4ScopeDumpData()

        cnt = cnt + 1
        ReDim Preserve CMDIC.Item(cnt)
        CMDIC.Item(cnt).DisplayName = "Dump"
        CMDIC.Item(cnt).SyntaxPosition = spstn
        CMDIC.Item(cnt).Switch = "dump"
        CMDIC.Item(cnt).Index = cnt
        CMDIC.Item(cnt).SubCommandsCollection = DHCP_Server_V4_Scope_Dump.InitializeNetshDHCPServerV4ScopeDumpData()

        ' Help is the last entry, at index 40, so cnt leaves this block at 40.
        cnt = cnt + 1
        ReDim Preserve CMDIC.Item(cnt)
        CMDIC.Item(cnt).DisplayName = "Help"
        CMDIC.Item(cnt).SyntaxPosition = spstn
        ' Help is the only entry with no sub-command collection, so it has no further choices
        ' beneath it.
        CMDIC.Item(cnt).Switch = "help"
        CMDIC.Item(cnt).Index = cnt
        ' Only this entry sets ExecuteOnDBLClick; every other entry leaves it at its default.
        CMDIC.Item(cnt).ExecuteOnDBLClick = True

        ' The array's upper bound is cnt, so the entry count is cnt + 1. This must stay after the
        ' last entry is added, or Count will fall short of the array and the last entries will be
        ' dropped from it.
        CMDIC.Count = cnt + 1
        ' With 41 entries cnt ends at 40, so Count is 41 and valid entry indexes run from 0 to 40,
        ' matching each entry's Index value.
        Return CMDIC
    End Function

End Module
