''' <summary>
''' Builds the list of commands for the multicast scope level of the netsh DHCP server v4 tree, one
''' entry per command, and links most of them to the list of fields that command takes. The single
''' function grows an array one slot at a time with ReDim Preserve and fills it in place. A counter
''' is raised before each slot, so entries land at 0, 1, 2 and so on, and the count is written last.
''' Most entries call a builder function in another module, and each call returns its own
''' collection. The closing help entry has no sub-collection and is marked to run on double click.
''' </summary>
Module DHCP_Server_V4_MScope

    ''' <summary>
    ''' Returns a new collection on every call. Entries are stored in the order the blocks appear
    ''' below, and each entry's Index is set from the same counter that picks its array slot. A
    ''' block can therefore be moved or added without renumbering anything by hand, as long as its
    ''' increment stays in front of its ReDim Preserve.
    ''' </summary>
    Friend Function InitializeNetshDHCPServerV4MScopeData() As MyCommandItemCollection
        Dim CollectionToInitialize As New MyCommandItemCollection

        ' True here, while each field collection built in this document sets it to False. Whatever
        ' reads this flag will treat this command list differently from the field lists below it.
        CollectionToInitialize.ExtractDataOfSelectedItemOnly = True
        ' Entries are numbered from 0, so -1 is not the index of any entry. The list therefore
        ' starts with no entry matching the selected index.
        CollectionToInitialize.CurrentlySelectedItemIndex = -1

        ' Starts at -1 so that the increment placed before each block makes the first entry index
        ' 0. If a block loses its increment, its ReDim Preserve changes nothing and its
        ' assignments overwrite the previous entry.
        Dim currentMCmd As Integer = -1
        ' All command entries in this list get syntax position 8. The field builders called below
        ' fix target server at 4 and the target scope at 7, and number their remaining fields from
        ' 10 upward. The fields therefore sit on both sides of this command word.
        Dim localSyntaxPosition As Integer = 8

        ' The first increment moves currentMCmd from -1 to 0, so the ReDim Preserve below gives
        ' the array upper bound 0, which is a single slot.
        currentMCmd += 1

        '--------------------------------------------------------------------------------------
        'add excluderange <IP address - start> <IP address - end>
        '--------------------------------------------------------------------------------------
        ReDim Preserve CollectionToInitialize.Item(currentMCmd)
        ' The ReDim Preserve above sets the upper bound to the current index and keeps every entry
        ' already written. After each block the array holds exactly currentMCmd + 1 slots.
        CollectionToInitialize.Item(currentMCmd).DisplayName = "add exclude range"
        CollectionToInitialize.Item(currentMCmd).Description = "Add a range of exclusion IP addresses to the scope"
        CollectionToInitialize.Item(currentMCmd).SyntaxPosition = localSyntaxPosition
        ' Switch holds the netsh words from the header comment, without the bracketed parameters.
        ' DisplayName is kept separate, so the shown label can differ from the switch, as "add
        ' exclude range" does from "add excluderange".
        CollectionToInitialize.Item(currentMCmd).Switch = "add excluderange"
        CollectionToInitialize.Item(currentMCmd).Index = currentMCmd
        ' The field list for this command comes from a builder in another module. The collection
        ' it returns is stored on this entry, which ties the command to its fields.
        CollectionToInitialize.Item(currentMCmd).SubCommandsCollection = DHCP_Server_V4_MScope_Add_ExcludeRange.InitializeNetshDHCPServerV4MScopeAddExcludeRangeData

        ' Second slot, index 1.
        currentMCmd += 1

        '--------------------------------------------------------------------------------------
        'add iprange <new-start-address> <new-end-address> <IP-address of DHCP-client>
        '--------------------------------------------------------------------------------------
        ReDim Preserve CollectionToInitialize.Item(currentMCmd)
        ' Only the properties assigned in a block are given values by this function. This entry
        ' gets no Description, unlike the one before it.
        CollectionToInitialize.Item(currentMCmd).DisplayName = "add IP range"
        CollectionToInitialize.Item(currentMCmd).SyntaxPosition = localSyntaxPosition
        CollectionToInitialize.Item(currentMCmd).Switch = "add iprange"
        CollectionToInitialize.Item(currentMCmd).Index = currentMCmd
        CollectionToInitialize.Item(currentMCmd).SubCommandsCollection = DHCP_Server_V4_MScope_Add_ExcludeRange.InitializeNetshDHCPServerV4MScopeAddExcludeRangeData

        currentMCmd += 1

        '--------------------------------------------------------------------------------------
        'delete excluderange [start-address] [end-address]
        '--------------------------------------------------------------------------------------
        ReDim Preserve CollectionToInitialize.Item(currentMCmd)
        ' Index 2. The label shortens the verb to "del", and FullName spells it out.
        CollectionToInitialize.Item(currentMCmd).DisplayName = "del exclude range"
        CollectionToInitialize.Item(currentMCmd).FullName = "Delete exclude range"
        CollectionToInitialize.Item(currentMCmd).SyntaxPosition = localSyntaxPosition
        CollectionToInitialize.Item(currentMCmd).Switch = "delete excluderange"
        CollectionToInitialize.Item(currentMCmd).Index = currentMCmd
        CollectionToInitialize.Item(currentMCmd).SubCommandsCollection = DHCP_Server_V4_MScope_Add_ExcludeRange.InitializeNetshDHCPServerV4MScopeAddExcludeRangeData

        currentMCmd += 1

        '--------------------------------------------------------------------------------------
        'delete iprange <start-address> <end-address>
        '--------------------------------------------------------------------------------------
        ReDim Preserve CollectionToInitialize.Item(currentMCmd)
        ' Index 3, the last of the add and delete entries.
        CollectionToInitialize.Item(currentMCmd).DisplayName = "del IP range"
        CollectionToInitialize.Item(currentMCmd).FullName = "Delete IP range"
        CollectionToInitialize.Item(currentMCmd).SyntaxPosition = localSyntaxPosition
        CollectionToInitialize.Item(currentMCmd).Switch = "delete iprange"
        CollectionToInitialize.Item(currentMCmd).Index = currentMCmd
        CollectionToInitialize.Item(currentMCmd).SubCommandsCollection = DHCP_Server_V4_MScope_Add_ExcludeRange.InitializeNetshDHCPServerV4MScopeAddExcludeRangeData

        currentMCmd += 1

        '--------------------------------------------------------------------------------------
        'initiate reconcile
        '--------------------------------------------------------------------------------------
        ReDim Preserve CollectionToInitialize.Item(currentMCmd)
        ' Index 4. It is the only entry whose verb is "initiate", and it sets both a FullName and
        ' a Description.
        CollectionToInitialize.Item(currentMCmd).DisplayName = "init reconcile"
        CollectionToInitialize.Item(currentMCmd).FullName = "Initiate reconcile"
        CollectionToInitialize.Item(currentMCmd).Description = "Verify/fix the multicast scope database"
        CollectionToInitialize.Item(currentMCmd).SyntaxPosition = localSyntaxPosition
        CollectionToInitialize.Item(currentMCmd).Switch = "initiate reconcile"
        CollectionToInitialize.Item(currentMCmd).Index = currentMCmd
        CollectionToInitialize.Item(currentMCmd).SubCommandsCollection = DHCP_Server_V4_MScope_Dump.InitializeNetshDHCPServerV4MScopeDumpData

        ' From this block on, the dashed headers are left blank, and the netsh path in the
        ' trailing comment on each increment names the command.
        currentMCmd += 1 'netsh.exe ->dhcp server ->v4->mscope-> set comment

        '--------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------
        ReDim Preserve CollectionToInitialize.Item(currentMCmd)
        CollectionToInitialize.Item(currentMCmd).DisplayName = "set comment"
        ' FullName and Description are assigned empty strings here, rather than left unassigned as
        ' in some other blocks.
        CollectionToInitialize.Item(currentMCmd).FullName = ""
        CollectionToInitialize.Item(currentMCmd).Description = ""
        CollectionToInitialize.Item(currentMCmd).SyntaxPosition = localSyntaxPosition
        CollectionToInitialize.Item(currentMCmd).Switch = "set comment"
        CollectionToInitialize.Item(currentMCmd).Index = currentMCmd
        ' Index 5. Set comment, set scopelife, set name and set state each call a builder named
        ' after their own command.
        CollectionToInitialize.Item(currentMCmd).SubCommandsCollection = DHCP_Server_V4_MScope_Set_Comment.InitializeNetshDHCPServerV4MScopeSetCommentData

        currentMCmd += 1 'netsh.exe ->dhcp server ->v4->mscope-> set scopelife

        '--------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------
        ReDim Preserve CollectionToInitialize.Item(currentMCmd)
        CollectionToInitialize.Item(currentMCmd).DisplayName = "set scope life"
        CollectionToInitialize.Item(currentMCmd).FullName = ""
        CollectionToInitialize.Item(currentMCmd).Description = ""
        CollectionToInitialize.Item(currentMCmd).SyntaxPosition = localSyntaxPosition
        CollectionToInitialize.Item(currentMCmd).Switch = "set scopelife"
        CollectionToInitialize.Item(currentMCmd).Index = currentMCmd
        ' Index 6. This builder returns a new collection of four items: target server, target
        ' multicast scope, time and help.
        CollectionToInitialize.Item(currentMCmd).SubCommandsCollection = DHCP_Server_V4_MScope_Set_Scopelife.InitializeNetshDHCPServerV4MScopeSetScopelifeData

        currentMCmd += 1 'netsh.exe ->dhcp server ->v4->mscope-> set lease

        '--------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------
        ReDim Preserve CollectionToInitialize.Item(currentMCmd)
        CollectionToInitialize.Item(currentMCmd).DisplayName = "set lease"
        CollectionToInitialize.Item(currentMCmd).FullName = ""
        CollectionToInitialize.Item(currentMCmd).Description = ""
        CollectionToInitialize.Item(currentMCmd).SyntaxPosition = localSyntaxPosition
        CollectionToInitialize.Item(currentMCmd).Switch = "set lease"
        CollectionToInitialize.Item(currentMCmd).Index = currentMCmd
        ' Index 7. Calling the builder again gives this entry its own collection object, apart
        ' from the one stored at index 6, because the builder creates a new collection on every
        ' call.
        CollectionToInitialize.Item(currentMCmd).SubCommandsCollection = DHCP_Server_V4_MScope_Set_Scopelife.InitializeNetshDHCPServerV4MScopeSetScopelifeData

        currentMCmd += 1 'netsh.exe ->dhcp server ->v4->mscope-> set mscope

        '--------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------
        ReDim Preserve CollectionToInitialize.Item(currentMCmd)
        ' Index 8.
        CollectionToInitialize.Item(currentMCmd).DisplayName = "set M scope"
        CollectionToInitialize.Item(currentMCmd).FullName = ""
        CollectionToInitialize.Item(currentMCmd).Description = ""
        CollectionToInitialize.Item(currentMCmd).SyntaxPosition = localSyntaxPosition
        CollectionToInitialize.Item(currentMCmd).Switch = "set mscope"
        CollectionToInitialize.Item(currentMCmd).Index = currentMCmd
        CollectionToInitialize.Item(currentMCmd).SubCommandsCollection = DHCP_Server_V4_MScope_Dump.InitializeNetshDHCPServerV4MScopeDumpData

        currentMCmd += 1 'netsh.exe ->dhcp server ->v4->mscope-> set name

        '--------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------
        ReDim Preserve CollectionToInitialize.Item(currentMCmd)
        ' Index 9.
        CollectionToInitialize.Item(currentMCmd).DisplayName = "set name"
        CollectionToInitialize.Item(currentMCmd).FullName = ""
        CollectionToInitialize.Item(currentMCmd).Description = ""
        CollectionToInitialize.Item(currentMCmd).SyntaxPosition = localSyntaxPosition
        CollectionToInitialize.Item(currentMCmd).Switch = "set name"
        CollectionToInitialize.Item(currentMCmd).Index = currentMCmd
        CollectionToInitialize.Item(currentMCmd).SubCommandsCollection = DHCP_Server_V4_MScope_Set_Name.InitializeNetshDHCPServerV4MScopeSetNameData

        currentMCmd += 1 'netsh.exe ->dhcp server ->v4->mscope-> set state

        '--------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------
        ReDim Preserve CollectionToInitialize.Item(currentMCmd)
        ' Index 10. Set state is the only set entry here with a non-empty Description.
        CollectionToInitialize.Item(currentMCmd).DisplayName = "set state"
        CollectionToInitialize.Item(currentMCmd).FullName = ""
        CollectionToInitialize.Item(currentMCmd).Description = "Activate/De-activate the current multicast scope"
        CollectionToInitialize.Item(currentMCmd).SyntaxPosition = localSyntaxPosition
        CollectionToInitialize.Item(currentMCmd).Switch = "set state"
        CollectionToInitialize.Item(currentMCmd).Index = currentMCmd
        ' This builder returns four items: target server, target multicast scope, a "value" combo
        ' box with two choices, and help.
        CollectionToInitialize.Item(currentMCmd).SubCommandsCollection = DHCP_Server_V4_MScope_Set_State.InitializeNetshDHCPServerV4MScopeSetStateData

        currentMCmd += 1 'netsh.exe ->dhcp server ->v4->mscope-> set ttl

        '--------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------
        ReDim Preserve CollectionToInitialize.Item(currentMCmd)
        ' Index 11. Among the set entries (indexes 5 to 11), only this one has a non-empty
        ' FullName.
        CollectionToInitialize.Item(currentMCmd).DisplayName = "set TTL"
        CollectionToInitialize.Item(currentMCmd).FullName = "Set time-to-live"
        CollectionToInitialize.Item(currentMCmd).Description = ""
        CollectionToInitialize.Item(currentMCmd).SyntaxPosition = localSyntaxPosition
        CollectionToInitialize.Item(currentMCmd).Switch = "set ttl"
        CollectionToInitialize.Item(currentMCmd).Index = currentMCmd
        CollectionToInitialize.Item(currentMCmd).SubCommandsCollection = DHCP_Server_V4_MScope_Set_Scopelife.InitializeNetshDHCPServerV4MScopeSetScopelifeData

        currentMCmd += 1 'netsh.exe ->dhcp server ->v4->mscope-> show clients

        '--------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------
        ReDim Preserve CollectionToInitialize.Item(currentMCmd)
        ' Index 12, the first of nine show entries at indexes 12 to 20. All nine take their
        ' sub-collection from the same dump builder, each through its own call.
        CollectionToInitialize.Item(currentMCmd).DisplayName = "show clients"
        CollectionToInitialize.Item(currentMCmd).FullName = ""
        CollectionToInitialize.Item(currentMCmd).Description = ""
        CollectionToInitialize.Item(currentMCmd).SyntaxPosition = localSyntaxPosition
        CollectionToInitialize.Item(currentMCmd).Switch = "show clients"
        CollectionToInitialize.Item(currentMCmd).Index = currentMCmd
        CollectionToInitialize.Item(currentMCmd).SubCommandsCollection = DHCP_Server_V4_MScope_Dump.InitializeNetshDHCPServerV4MScopeDumpData

        currentMCmd += 1 'netsh.exe ->dhcp server ->v4->mscope-> show excluderange

        '--------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------
        ReDim Preserve CollectionToInitialize.Item(currentMCmd)
        ' The label is shortened to "show excl range", while Switch keeps the netsh word
        ' "excluderange" and FullName spells it out.
        CollectionToInitialize.Item(currentMCmd).DisplayName = "show excl range"
        CollectionToInitialize.Item(currentMCmd).FullName = "Show exclude range"
        CollectionToInitialize.Item(currentMCmd).Description = ""
        CollectionToInitialize.Item(currentMCmd).SyntaxPosition = localSyntaxPosition
        CollectionToInitialize.Item(currentMCmd).Switch = "show excluderange"
        CollectionToInitialize.Item(currentMCmd).Index = currentMCmd
        CollectionToInitialize.Item(currentMCmd).SubCommandsCollection = DHCP_Server_V4_MScope_Dump.InitializeNetshDHCPServerV4MScopeDumpData

        currentMCmd += 1 'netsh.exe ->dhcp server ->v4->mscope-> show scopelife

        '--------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------
        ReDim Preserve CollectionToInitialize.Item(currentMCmd)
        ' Index 14. This block assigns no FullName.
        CollectionToInitialize.Item(currentMCmd).DisplayName = "show scope life"
        CollectionToInitialize.Item(currentMCmd).Description = ""
        CollectionToInitialize.Item(currentMCmd).SyntaxPosition = localSyntaxPosition
        CollectionToInitialize.Item(currentMCmd).Switch = "show scopelife"
        CollectionToInitialize.Item(currentMCmd).Index = currentMCmd
        CollectionToInitialize.Item(currentMCmd).SubCommandsCollection = DHCP_Server_V4_MScope_Dump.InitializeNetshDHCPServerV4MScopeDumpData

        currentMCmd += 1 'netsh.exe ->dhcp server ->v4->mscope-> show iprange

        '--------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------
        ReDim Preserve CollectionToInitialize.Item(currentMCmd)
        ' Index 15.
        CollectionToInitialize.Item(currentMCmd).DisplayName = "show IP range"
        CollectionToInitialize.Item(currentMCmd).FullName = ""
        CollectionToInitialize.Item(currentMCmd).Description = ""
        CollectionToInitialize.Item(currentMCmd).SyntaxPosition = localSyntaxPosition
        CollectionToInitialize.Item(currentMCmd).Switch = "show iprange"
        CollectionToInitialize.Item(currentMCmd).Index = currentMCmd
        CollectionToInitialize.Item(currentMCmd).SubCommandsCollection = DHCP_Server_V4_MScope_Dump.InitializeNetshDHCPServerV4MScopeDumpData

        currentMCmd += 1 'netsh.exe ->dhcp server ->v4->mscope-> show lease

        '--------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------
        ReDim Preserve CollectionToInitialize.Item(currentMCmd)
        ' Index 16. Like index 14, this block assigns no FullName.
        CollectionToInitialize.Item(currentMCmd).DisplayName = "show lease"
        CollectionToInitialize.Item(currentMCmd).Description = ""
        CollectionToInitialize.Item(currentMCmd).SyntaxPosition = localSyntaxPosition
        CollectionToInitialize.Item(currentMCmd).Switch = "show lease"
        CollectionToInitialize.Item(currentMCmd).Index = currentMCmd
        CollectionToInitialize.Item(currentMCmd).SubCommandsCollection = DHCP_Server_V4_MScope_Dump.InitializeNetshDHCPServerV4MScopeDumpData

        currentMCmd += 1 'netsh.exe ->dhcp server ->v4->mscope-> show mibinfo

        '--------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------
        ReDim Preserve CollectionToInitialize.Item(currentMCmd)
        ' Index 17. "MIB" is expanded only in FullName; the label and the switch keep the short
        ' form.
        CollectionToInitialize.Item(currentMCmd).DisplayName = "show MIB info"
        CollectionToInitialize.Item(currentMCmd).FullName = "Show management information base information"
        CollectionToInitialize.Item(currentMCmd).Description = ""
        CollectionToInitialize.Item(currentMCmd).SyntaxPosition = localSyntaxPosition
        CollectionToInitialize.Item(currentMCmd).Switch = "show mibinfo"
        CollectionToInitialize.Item(currentMCmd).Index = currentMCmd
        CollectionToInitialize.Item(currentMCmd).SubCommandsCollection = DHCP_Server_V4_MScope_Dump.InitializeNetshDHCPServerV4MScopeDumpData

        currentMCmd += 1 'netsh.exe ->dhcp server ->v4->mscope-> show mscope

        '--------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------
        ReDim Preserve CollectionToInitialize.Item(currentMCmd)
        ' Index 18.
        CollectionToInitialize.Item(currentMCmd).DisplayName = "show M scope"
        CollectionToInitialize.Item(currentMCmd).FullName = ""
        CollectionToInitialize.Item(currentMCmd).Description = ""
        CollectionToInitialize.Item(currentMCmd).SyntaxPosition = localSyntaxPosition
        CollectionToInitialize.Item(currentMCmd).Switch = "show mscope"
        CollectionToInitialize.Item(currentMCmd).Index = currentMCmd
        CollectionToInitialize.Item(currentMCmd).SubCommandsCollection = DHCP_Server_V4_MScope_Dump.InitializeNetshDHCPServerV4MScopeDumpData

        currentMCmd += 1 'netsh.exe ->dhcp server ->v4->mscope-> show state

        '--------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------
        ReDim Preserve CollectionToInitialize.Item(currentMCmd)
        ' Index 19.
        CollectionToInitialize.Item(currentMCmd).DisplayName = "show state"
        CollectionToInitialize.Item(currentMCmd).FullName = ""
        CollectionToInitialize.Item(currentMCmd).Description = ""
        CollectionToInitialize.Item(currentMCmd).SyntaxPosition = localSyntaxPosition
        CollectionToInitialize.Item(currentMCmd).Switch = "show state"
        CollectionToInitialize.Item(currentMCmd).Index = currentMCmd
        CollectionToInitialize.Item(currentMCmd).SubCommandsCollection = DHCP_Server_V4_MScope_Dump.InitializeNetshDHCPServerV4MScopeDumpData

        currentMCmd += 1 'netsh.exe ->dhcp server ->v4->mscope-> show ttl

        '--------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------
        ReDim Preserve CollectionToInitialize.Item(currentMCmd)
        ' Index 20, the last show entry.
        CollectionToInitialize.Item(currentMCmd).DisplayName = "show TTL"
        CollectionToInitialize.Item(currentMCmd).FullName = ""
        CollectionToInitialize.Item(currentMCmd).Description = ""
        CollectionToInitialize.Item(currentMCmd).SyntaxPosition = localSyntaxPosition
        CollectionToInitialize.Item(currentMCmd).Switch = "show ttl"
        CollectionToInitialize.Item(currentMCmd).Index = currentMCmd
        CollectionToInitialize.Item(currentMCmd).SubCommandsCollection = DHCP_Server_V4_MScope_Dump.InitializeNetshDHCPServerV4MScopeDumpData

        currentMCmd += 1

        '--------------------------------------------------------------------------------------
        'list -> Lists all the elements of this context, and all the subcontexts one level below this context.
        '--------------------------------------------------------------------------------------
        ReDim Preserve CollectionToInitialize.Item(currentMCmd)
        ' Index 21. The list and dump blocks assign only DisplayName, SyntaxPosition, Switch,
        ' Index and the sub-collection.
        CollectionToInitialize.Item(currentMCmd).DisplayName = "list"
        CollectionToInitialize.Item(currentMCmd).SyntaxPosition = localSyntaxPosition
        CollectionToInitialize.Item(currentMCmd).Switch = "list"
        CollectionToInitialize.Item(currentMCmd).Index = currentMCmd
        CollectionToInitialize.Item(currentMCmd).SubCommandsCollection = DHCP_Server_V4_MScope_Dump.InitializeNetshDHCPServerV4MScopeDumpData

        currentMCmd += 1 'netsh.exe ->dhcp server ->v4->mscope-> dump

        '--------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------
        ReDim Preserve CollectionToInitialize.Item(currentMCmd)
        ' Index 22. This label and the one for Help start with a capital letter, unlike the
        ' lower-case labels above.
        CollectionToInitialize.Item(currentMCmd).DisplayName = "Dump"
        CollectionToInitialize.Item(currentMCmd).SyntaxPosition = localSyntaxPosition
        CollectionToInitialize.Item(currentMCmd).Switch = "dump"
        CollectionToInitialize.Item(currentMCmd).Index = currentMCmd
        CollectionToInitialize.Item(currentMCmd).SubCommandsCollection = DHCP_Server_V4_MScope_Dump.InitializeNetshDHCPServerV4MScopeDumpData

        currentMCmd += 1 'netsh.exe ->dhcp server ->v4->mscope-> help
        '--------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------
        ReDim Preserve CollectionToInitialize.Item(currentMCmd)
        ' Index 23 and the last entry. No SubCommandsCollection is assigned, so this is the only
        ' command here without a field list.
        CollectionToInitialize.Item(currentMCmd).DisplayName = "Help"
        CollectionToInitialize.Item(currentMCmd).SyntaxPosition = localSyntaxPosition
        CollectionToInitialize.Item(currentMCmd).Switch = "help"
        CollectionToInitialize.Item(currentMCmd).Index = currentMCmd
        ' In this list only the help entry sets ExecuteOnDBLClick, matching the help items that
        ' close each field collection.
        CollectionToInitialize.Item(currentMCmd).ExecuteOnDBLClick = True


        ' currentMCmd ends at 23, the index of the last entry written, so Count becomes 24. Count
        ' comes from the counter, not from the array bound, so it stays right only while every
        ' block increments before it writes.
        CollectionToInitialize.Count = currentMCmd + 1

        Return CollectionToInitialize
    End Function

End Module
