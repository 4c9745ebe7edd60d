''' <summary>
''' Builds the menu shown after the word "show" in the DHCPv6 server command tree, returned as a
''' MyCommandItemCollection of eleven entries. Each entry supplies the word written at syntax
''' position 7 and, except Help, a deeper sub-list built at once by calling one of the V4 show
''' builders. A single counter, int32Count, drives both the array growth and each entry's Index, so
''' the blocks must each raise it before growing the array. Fields are assigned directly on the
''' array slot, with no call to InitializeMyCommandItem, so anything not set here keeps its default.
''' </summary>
Module DHCP_Server_V6_Show
    ''' <summary>
    ''' Builds the "show" menu. Every entry sets ExecuteOnDBLClick, and all but Help draw their
    ''' sub-list from a V4 builder.
    ''' </summary>
    Public Function InitializeNetshDHCPServerV6ShowData() As MyCommandItemCollection
        ' This flag is True here but False in the set dnsconfig and set optionvalue leaf lists.
        ' IsEndOfBranch is never assigned in this menu, so it keeps its default.
        InitializeNetshDHCPServerV6ShowData.ExtractDataOfSelectedItemOnly = True
        ' -1 matches no entry, because indexes start at 0.
        InitializeNetshDHCPServerV6ShowData.CurrentlySelectedItemIndex = -1 'primera cosa que se muestra
        ' Starts one below the first slot, so the first increment gives slot 0. After the eleventh
        ' block it reads 10.
        Dim int32Count As Int32 = -1
        ' Shared by every entry: position 7, after the "show" word at 6 in the V6 list.
        Dim SyntaxPosition As Int32 = 7

        ' scope
        int32Count += 1
        ' ReDim Preserve adds one slot per entry and keeps the earlier ones. The order of the
        ' blocks here fixes each entry's Index.
        ReDim Preserve InitializeNetshDHCPServerV6ShowData.Item(int32Count)
        ' Unlike the leaf builders, which fill a local MyItem and then store it, these blocks
        ' write each field onto the slot just added by ReDim Preserve.
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).DisplayName = "scope"
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).SyntaxPosition = SyntaxPosition
        ' Switch is the text placed in the command and DisplayName is only the label. For scope
        ' the two match, but most entries differ, e.g. "option def" shown and "optiondef" written.
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).Switch = "scope"
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).Index = int32Count
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).ExecuteOnDBLClick = True
        ' InitializeNetshDHCPV4ShowAllData is called anew for each entry that uses it, not once
        ' for the whole list.
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).SubCommandsCollection = InitializeNetshDHCPV4ShowAllData()


        ' The increment must come before the ReDim. Without it, this block would write over the
        ' slot of the previous entry, since every assignment is addressed by int32Count.
        int32Count += 1
        ReDim Preserve InitializeNetshDHCPServerV6ShowData.Item(int32Count)
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).DisplayName = "option def"
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).Description = "Enumerate and display all available option types for the DHCPv6 server"
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).SyntaxPosition = SyntaxPosition
        ' The switch drops the space from the display name, giving the single word "optiondef".
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).Switch = "optiondef"
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).Index = int32Count
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).ExecuteOnDBLClick = True
        ' Option def and option value have their own V4 builders; the other data entries all use
        ' ShowAllData.
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).SubCommandsCollection = InitializeNetshDHCPV4ShowOptionDefData()

        int32Count += 1
        ReDim Preserve InitializeNetshDHCPServerV6ShowData.Item(int32Count)
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).DisplayName = "option value"
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).Description = "Enumerate and display all default values set option types defined at the current DHCP server"
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).SyntaxPosition = SyntaxPosition
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).Switch = "optionvalue"
        ' Index is copied from the counter instead of being written as a number, so inserting or
        ' moving a block renumbers every entry after it without further edits.
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).Index = int32Count
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).ExecuteOnDBLClick = True
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).SubCommandsCollection = InitializeNetshDHCPV4ShowOptionValueData()

        int32Count += 1
        ReDim Preserve InitializeNetshDHCPServerV6ShowData.Item(int32Count)
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).DisplayName = "DNS config"
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).Description = "Display the current DNS dynamic update properties for use by the DHCP server"
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).SyntaxPosition = SyntaxPosition
        ' This entry shares the word "dnsconfig" with the set dnsconfig leaf list, but its
        ' sub-list comes from the V4 ShowAllData builder instead.
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).Switch = "dnsconfig"
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).Index = int32Count
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).ExecuteOnDBLClick = True
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).SubCommandsCollection = InitializeNetshDHCPV4ShowAllData()

        int32Count += 1
        ReDim Preserve InitializeNetshDHCPServerV6ShowData.Item(int32Count)
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).DisplayName = "MIB information"
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).Description = "Display Management Information Base (MIB) information for the current DHCP server"
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).SyntaxPosition = SyntaxPosition
        ' The switch "mibinfo" is shorter than the display name "MIB information", so the label
        ' cannot be used to build the command text.
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).Switch = "mibinfo"
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).Index = int32Count
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).ExecuteOnDBLClick = True
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).SubCommandsCollection = InitializeNetshDHCPV4ShowAllData()

        int32Count += 1
        ReDim Preserve InitializeNetshDHCPServerV6ShowData.Item(int32Count)
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).DisplayName = "bindings"
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).Description = "Display interface bindings for the server"
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).SyntaxPosition = SyntaxPosition
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).Switch = "bindings"
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).Index = int32Count
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).ExecuteOnDBLClick = True
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).SubCommandsCollection = InitializeNetshDHCPV4ShowAllData()

        int32Count += 1
        ' The array now has slots 0 to 6. The blocks before this one filled slots 0 to 5.
        ReDim Preserve InitializeNetshDHCPServerV6ShowData.Item(int32Count)
        ' User class and vendor class are the only data entries without a Description.
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).DisplayName = "user class"
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).SyntaxPosition = SyntaxPosition
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).Switch = "userclass"
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).Index = int32Count
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).ExecuteOnDBLClick = True
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).SubCommandsCollection = InitializeNetshDHCPV4ShowAllData()

        int32Count += 1
        ReDim Preserve InitializeNetshDHCPServerV6ShowData.Item(int32Count)
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).DisplayName = "vendor class"
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).SyntaxPosition = SyntaxPosition
        ' All entries share position 7, so only one of them can appear in a built command at a
        ' time.
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).Switch = "vendorclass"
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).Index = int32Count
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).ExecuteOnDBLClick = True
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).SubCommandsCollection = InitializeNetshDHCPV4ShowAllData()

        int32Count += 1
        ReDim Preserve InitializeNetshDHCPServerV6ShowData.Item(int32Count)
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).DisplayName = "class"
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).Description = "Enumerate and display all available classes"
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).SyntaxPosition = SyntaxPosition
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).Switch = "class"
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).Index = int32Count
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).ExecuteOnDBLClick = True
        ' The class entry gets a ShowAllData sub-list of its own, separate from the lists of the
        ' user class and vendor class entries above.
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).SubCommandsCollection = InitializeNetshDHCPV4ShowAllData()

        int32Count += 1
        ReDim Preserve InitializeNetshDHCPServerV6ShowData.Item(int32Count)
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).DisplayName = "name protection"
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).Description = "Display the current Name Protection setting"
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).SyntaxPosition = SyntaxPosition
        ' Name protection is the last data entry. Any new data entry placed before Help moves
        ' Help's Index up by one.
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).Switch = "nameprotection"
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).Index = int32Count
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).ExecuteOnDBLClick = True
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).SubCommandsCollection = InitializeNetshDHCPV4ShowAllData()

        int32Count += 1
        ' Help is the only entry without a sub-list.
        ReDim Preserve InitializeNetshDHCPServerV6ShowData.Item(int32Count)
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).DisplayName = "Help"
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).SyntaxPosition = SyntaxPosition
        ' The help word here is "help", while the two leaf lists in this document use "?" as the
        ' switch of their Help items.
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).Switch = "help"
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).Index = int32Count
        ' Help sets ExecuteOnDBLClick like every other entry, but it has no SubCommandsCollection,
        ' so there is no deeper list under it.
        InitializeNetshDHCPServerV6ShowData.Item(int32Count).ExecuteOnDBLClick = True

        ' Eleven entries, indexes 0 to 10, so Count is 11.
        InitializeNetshDHCPServerV6ShowData.Count = int32Count + 1

        ' Only this level is returned directly. Deeper levels sit in each entry's
        ' SubCommandsCollection, which the calls above have already filled.
        Return InitializeNetshDHCPServerV6ShowData
    End Function
End Module
