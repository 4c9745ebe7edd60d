''' <summary>
''' Builds the data for a menu-driven dnscmd command-line builder. The top level is a list of dnscmd
''' commands, and each command points at a child collection that holds either its arguments or
''' further subcommands. InitializeDNSCMDData appends one command at a time and calls a separate
''' Initialize function for each one, so asking for the root builds the whole tree right away. Every
''' item carries a SyntaxPosition from CmdArgsSyntaxPosition that orders its part of the command
''' line: command switches sit at 2 and their arguments at 3 and above. The AgeAllRecords and
''' ClearCache leaf lists put the shared server argument in Item(0) and a help item last, while
''' Config holds two nested subcommand collections instead of arguments.
''' </summary>
Module DNSCMD
    ''' <summary>
    ''' Syntax positions of the dnscmd arguments: the server name is first, the command second.
    ''' </summary>
    Public Enum CmdArgsSyntaxPosition
        ''' <summary>
        ''' Values start at 2 and there is no member for 1. Top-level commands use CmdArgsSecond_nd,
        ''' and each following argument of a command takes the next value, up to CmdArgsSeventh_th
        ''' for the help item of AgeAllRecords.
        ''' </summary>
        CmdArgsSecond_nd = 2
        CmdArgsThird_rd = 3
        CmdArgsForth_th = 4
        CmdArgsFifth_th = 5
        CmdArgsSixth_th = 6
        CmdArgsSeventh_th = 7
    End Enum

    ''' <summary>
    ''' Fills the returned collection in place, using the function name as the implicit return
    ''' variable. Each block below appends one command: index goes up by one, ReDim Preserve grows
    ''' Item to index + 1 slots, and the entry's Index is set to its own slot, so Item(n).Index = n
    ''' holds for every entry. The child collection of each command is built at once by its own
    ''' Initialize function.
    ''' </summary>
    Function InitializeDNSCMDData() As MyCommandItemCollection
        ' True at the root and in Config, which hold commands or subcommands. The AgeAllRecords
        ' and ClearCache argument lists set it False.
        InitializeDNSCMDData.ExtractDataOfSelectedItemOnly = True
        ' -1 means no item is selected yet; every collection built in this document starts with
        ' this value.
        InitializeDNSCMDData.CurrentlySelectedItemIndex = -1
        ' Starts at -1 so that the first "index += 1" gives slot 0. After the last block it holds
        ' the highest filled slot, not the number of entries.
        Dim index As Integer = -1
        ' Nearly every command sits at position 2, after the server name; only TrustAnchor Add and
        ' TrustAnchor Del override this with CmdArgsThird_rd.
        Dim DefaultSyntaxPosition As Integer = CmdArgsSyntaxPosition.CmdArgsSecond_nd

        index += 1
        ' Preserve keeps all earlier commands while the array grows by one slot. A plain ReDim
        ' here would wipe every command appended before this one.
        ReDim Preserve InitializeDNSCMDData.Item(index)
        InitializeDNSCMDData.Item(index).DisplayName = "Age all records"
        InitializeDNSCMDData.Item(index).Description = "Set the current time on all time stamps in a zone or node"
        InitializeDNSCMDData.Item(index).SyntaxPosition = DefaultSyntaxPosition
        InitializeDNSCMDData.Item(index).Switch = "/ageallrecords"
        InitializeDNSCMDData.Item(index).Index = index
        ' The child list holds this command's own arguments in slot order: the server argument,
        ' zone name, node name, /tree, /f and help.
        InitializeDNSCMDData.Item(index).SubCommandsCollection = InitializeDNSCMDAgeAllRecordsData()

        index += 1
        ReDim Preserve InitializeDNSCMDData.Item(index)
        InitializeDNSCMDData.Item(index).DisplayName = "Clear cache"
        InitializeDNSCMDData.Item(index).Description = "Clear the DNS server cache"
        InitializeDNSCMDData.Item(index).Switch = "/clearcache"
        InitializeDNSCMDData.Item(index).SyntaxPosition = DefaultSyntaxPosition
        InitializeDNSCMDData.Item(index).Index = index
        InitializeDNSCMDData.Item(index).ExecuteOnDBLClick = True
        ' Clear cache is the only top-level entry marked IsLeaf, and its child list holds nothing
        ' but the server argument and help.
        InitializeDNSCMDData.Item(index).IsLeaf = True
        InitializeDNSCMDData.Item(index).SubCommandsCollection = InitializeDNSCMDClearCacheData()

        index += 1
        ReDim Preserve InitializeDNSCMDData.Item(index)
        InitializeDNSCMDData.Item(index).DisplayName = "Config"
        InitializeDNSCMDData.Item(index).Description = "Reset the DNS server or zone configuration"
        InitializeDNSCMDData.Item(index).Switch = "/config"
        InitializeDNSCMDData.Item(index).SyntaxPosition = DefaultSyntaxPosition
        InitializeDNSCMDData.Item(index).Index = index
        ' Config's child collection holds the two subcommands Server and Zone rather than
        ' arguments, so this entry leads to a further level of choices.
        InitializeDNSCMDData.Item(index).SubCommandsCollection = InitializeDNSCMDConfigData()

        index += 1
        ReDim Preserve InitializeDNSCMDData.Item(index)
        InitializeDNSCMDData.Item(index).DisplayName = "Create"
        ' Create is one of four entries (with Record, Reset and Zone) that never assign Switch, so
        ' Switch keeps its default value for them.
        InitializeDNSCMDData.Item(index).Description = "create directory partitions"
        InitializeDNSCMDData.Item(index).SyntaxPosition = DefaultSyntaxPosition
        InitializeDNSCMDData.Item(index).Index = index
        InitializeDNSCMDData.Item(index).SubCommandsCollection = InitializeDNSCMDCreateData()

        index += 1
        ReDim Preserve InitializeDNSCMDData.Item(index)
        InitializeDNSCMDData.Item(index).DisplayName = "Del partition"
        InitializeDNSCMDData.Item(index).Description = "Delete a DNS application directory partition"
        InitializeDNSCMDData.Item(index).Switch = "/deletedirectorypartition"
        InitializeDNSCMDData.Item(index).SyntaxPosition = DefaultSyntaxPosition
        InitializeDNSCMDData.Item(index).Index = index
        InitializeDNSCMDData.Item(index).SubCommandsCollection = InitializeDNSCMDDeleteDirectoryPartitionData()

        index += 1
        ReDim Preserve InitializeDNSCMDData.Item(index)
        InitializeDNSCMDData.Item(index).DisplayName = "Partition info"
        InitializeDNSCMDData.Item(index).Description = "List information about a DNS application directory partition"
        InitializeDNSCMDData.Item(index).Switch = "/directorypartitioninfo"
        InitializeDNSCMDData.Item(index).SyntaxPosition = DefaultSyntaxPosition
        InitializeDNSCMDData.Item(index).Index = index
        InitializeDNSCMDData.Item(index).SubCommandsCollection = InitializeDNSCMDDirectoryPartitionInfoData()

        index += 1
        ReDim Preserve InitializeDNSCMDData.Item(index)
        InitializeDNSCMDData.Item(index).DisplayName = "Enlist partition"
        InitializeDNSCMDData.Item(index).Description = "Add a DNS server to the replication set of a DNS application directory partition"
        InitializeDNSCMDData.Item(index).Switch = "/enlistdirectorypartition"
        InitializeDNSCMDData.Item(index).SyntaxPosition = DefaultSyntaxPosition
        InitializeDNSCMDData.Item(index).Index = index
        InitializeDNSCMDData.Item(index).SubCommandsCollection = InitializeDNSCMDEnlistDirectoryPartitionData()

        index += 1
        ReDim Preserve InitializeDNSCMDData.Item(index)
        InitializeDNSCMDData.Item(index).DisplayName = "Enum partitions"
        InitializeDNSCMDData.Item(index).Description = "List the DNS application directory partitions for a server"
        InitializeDNSCMDData.Item(index).Switch = "/enumdirectorypartitions"
        InitializeDNSCMDData.Item(index).SyntaxPosition = DefaultSyntaxPosition
        InitializeDNSCMDData.Item(index).Index = index
        InitializeDNSCMDData.Item(index).ExecuteOnDBLClick = True
        ' The entries that set ExecuteOnDBLClick are Clear cache, Enum partitions, Enum zones,
        ' Info, Start scavenge, Enum KSPs, Enum TAs, Export settings, Enum trustpoints, Refresh
        ' All TPs, Retrieve RTAs, Statistics, Write back files and Help; the rest leave it at its
        ' default.
        InitializeDNSCMDData.Item(index).SubCommandsCollection = InitializeDNSCMDEnumDirectoryPartitionsData()

        index += 1
        ReDim Preserve InitializeDNSCMDData.Item(index)
        InitializeDNSCMDData.Item(index).DisplayName = "Enum records"
        InitializeDNSCMDData.Item(index).Description = "List the resource records in a zone"
        InitializeDNSCMDData.Item(index).Switch = "/enumrecords"
        InitializeDNSCMDData.Item(index).SyntaxPosition = DefaultSyntaxPosition
        InitializeDNSCMDData.Item(index).Index = index
        InitializeDNSCMDData.Item(index).SubCommandsCollection = InitializeDNSCMDEnumRecordsData()

        index += 1
        ReDim Preserve InitializeDNSCMDData.Item(index)
        InitializeDNSCMDData.Item(index).DisplayName = "Enum zones"
        InitializeDNSCMDData.Item(index).Description = "List the zones hosted by the specified server"
        InitializeDNSCMDData.Item(index).Switch = "/enumzones"
        InitializeDNSCMDData.Item(index).SyntaxPosition = DefaultSyntaxPosition
        InitializeDNSCMDData.Item(index).Index = index
        InitializeDNSCMDData.Item(index).ExecuteOnDBLClick = True
        InitializeDNSCMDData.Item(index).SubCommandsCollection = InitializeDNSCMDEnumZonesData()

        index += 1
        ReDim Preserve InitializeDNSCMDData.Item(index)
        InitializeDNSCMDData.Item(index).DisplayName = "Info"
        InitializeDNSCMDData.Item(index).Description = "Get server information"
        InitializeDNSCMDData.Item(index).Switch = "/info"
        InitializeDNSCMDData.Item(index).SyntaxPosition = DefaultSyntaxPosition
        InitializeDNSCMDData.Item(index).Index = index
        InitializeDNSCMDData.Item(index).ExecuteOnDBLClick = True
        InitializeDNSCMDData.Item(index).SubCommandsCollection = InitializeDNSCMDInfoData()

        index += 1
        ReDim Preserve InitializeDNSCMDData.Item(index)
        InitializeDNSCMDData.Item(index).DisplayName = "Node delete"
        InitializeDNSCMDData.Item(index).Description = "Delete all records for a node in a zone"
        InitializeDNSCMDData.Item(index).Switch = "/nodedelete"
        InitializeDNSCMDData.Item(index).SyntaxPosition = DefaultSyntaxPosition
        InitializeDNSCMDData.Item(index).Index = index
        InitializeDNSCMDData.Item(index).SubCommandsCollection = InitializeDNSCMDNodeDeleteData()

        index += 1
        ReDim Preserve InitializeDNSCMDData.Item(index)
        InitializeDNSCMDData.Item(index).DisplayName = "Record"
        InitializeDNSCMDData.Item(index).Description = "add or delete resource records in zones"
        InitializeDNSCMDData.Item(index).SyntaxPosition = DefaultSyntaxPosition
        InitializeDNSCMDData.Item(index).Index = index
        InitializeDNSCMDData.Item(index).SubCommandsCollection = InitializeDNSCMDRecordData()

        index += 1
        ReDim Preserve InitializeDNSCMDData.Item(index)
        InitializeDNSCMDData.Item(index).DisplayName = "Reset"
        ' Reset, Zone and Help assign an empty Description, so code that shows descriptions gets
        ' an empty string for these three.
        InitializeDNSCMDData.Item(index).Description = ""
        InitializeDNSCMDData.Item(index).SyntaxPosition = DefaultSyntaxPosition
        InitializeDNSCMDData.Item(index).Index = index
        InitializeDNSCMDData.Item(index).SubCommandsCollection = InitializeDNSCMDResetData()

        index += 1
        ReDim Preserve InitializeDNSCMDData.Item(index)
        InitializeDNSCMDData.Item(index).DisplayName = "Start scavenge"
        ' Only some entries assign FullName, several of them an empty string; entries that never
        ' assign it keep the field's default.
        InitializeDNSCMDData.Item(index).FullName = "Start Scavenging"
        InitializeDNSCMDData.Item(index).Description = "Initiate server scavenging"
        InitializeDNSCMDData.Item(index).Switch = "/startscavenging"
        InitializeDNSCMDData.Item(index).SyntaxPosition = DefaultSyntaxPosition
        InitializeDNSCMDData.Item(index).Index = index
        InitializeDNSCMDData.Item(index).ExecuteOnDBLClick = True
        InitializeDNSCMDData.Item(index).SubCommandsCollection = InitializeDNSCMDStartScavengingData()

        index += 1
        ReDim Preserve InitializeDNSCMDData.Item(index)
        InitializeDNSCMDData.Item(index).DisplayName = "IP validate"
        InitializeDNSCMDData.Item(index).FullName = ""
        InitializeDNSCMDData.Item(index).Description = "Validate remote DNS servers"
        InitializeDNSCMDData.Item(index).Switch = "/ipvalidate"
        InitializeDNSCMDData.Item(index).SyntaxPosition = DefaultSyntaxPosition
        InitializeDNSCMDData.Item(index).Index = index
        InitializeDNSCMDData.Item(index).SubCommandsCollection = InitializeDNSCMDIPValidateData()

        index += 1
        ReDim Preserve InitializeDNSCMDData.Item(index)
        InitializeDNSCMDData.Item(index).DisplayName = "Enum KSPs"
        InitializeDNSCMDData.Item(index).FullName = ""
        InitializeDNSCMDData.Item(index).Description = "Enumerate available key storage providers"
        InitializeDNSCMDData.Item(index).Switch = "/enumksps"
        InitializeDNSCMDData.Item(index).SyntaxPosition = DefaultSyntaxPosition
        InitializeDNSCMDData.Item(index).Index = index
        InitializeDNSCMDData.Item(index).ExecuteOnDBLClick = True
        InitializeDNSCMDData.Item(index).SubCommandsCollection = InitializeDNSCMDEnumKSPsData()

        index += 1
        ReDim Preserve InitializeDNSCMDData.Item(index)
        InitializeDNSCMDData.Item(index).DisplayName = "TrustAnchor Add"
        InitializeDNSCMDData.Item(index).FullName = ""
        InitializeDNSCMDData.Item(index).Description = "Create a new trust anchor zone on the DNS server"
        InitializeDNSCMDData.Item(index).Switch = "/trustanchoradd"
        ' One of only two entries placed at position 3 instead of DefaultSyntaxPosition;
        ' TrustAnchor Del below is the other.
        InitializeDNSCMDData.Item(index).SyntaxPosition = CmdArgsSyntaxPosition.CmdArgsThird_rd
        InitializeDNSCMDData.Item(index).Index = index
        InitializeDNSCMDData.Item(index).SubCommandsCollection = InitializeDNSCMDTrustAnchorAddData()

        index += 1
        ReDim Preserve InitializeDNSCMDData.Item(index)
        InitializeDNSCMDData.Item(index).DisplayName = "TrustAnchor Del"
        InitializeDNSCMDData.Item(index).FullName = "Trust anchor delete"
        InitializeDNSCMDData.Item(index).Description = "Delete a trust anchor zone from DNS server or DS"
        InitializeDNSCMDData.Item(index).Switch = "/trustanchordelete"
        InitializeDNSCMDData.Item(index).SyntaxPosition = CmdArgsSyntaxPosition.CmdArgsThird_rd
        InitializeDNSCMDData.Item(index).Index = index
        InitializeDNSCMDData.Item(index).SubCommandsCollection = InitializeDNSCMDTrustAnchorDeleteData()

        index += 1
        ReDim Preserve InitializeDNSCMDData.Item(index)
        InitializeDNSCMDData.Item(index).DisplayName = "Enum TAs"
        InitializeDNSCMDData.Item(index).FullName = "Enumerate Trust Anchors"
        InitializeDNSCMDData.Item(index).Description = "Display status information for trust anchors"
        InitializeDNSCMDData.Item(index).Switch = "/enumtrustanchors"
        InitializeDNSCMDData.Item(index).SyntaxPosition = DefaultSyntaxPosition
        InitializeDNSCMDData.Item(index).Index = index
        InitializeDNSCMDData.Item(index).ExecuteOnDBLClick = True
        InitializeDNSCMDData.Item(index).SubCommandsCollection = InitializeDNSCMDEnumTrustAnchorsData()

        index += 1
        ReDim Preserve InitializeDNSCMDData.Item(index)
        InitializeDNSCMDData.Item(index).DisplayName = "TAs reset type"
        InitializeDNSCMDData.Item(index).FullName = "Trust anchors reset type"
        InitializeDNSCMDData.Item(index).Description = "Change zone type for a trust anchor zone"
        InitializeDNSCMDData.Item(index).Switch = "/trustanchorsresettype"
        InitializeDNSCMDData.Item(index).SyntaxPosition = DefaultSyntaxPosition
        InitializeDNSCMDData.Item(index).Index = index
        InitializeDNSCMDData.Item(index).SubCommandsCollection = InitializeDNSCMDTrustAnchorsResetTypeData()

        index += 1
        ReDim Preserve InitializeDNSCMDData.Item(index)
        InitializeDNSCMDData.Item(index).DisplayName = "Export settings"
        InitializeDNSCMDData.Item(index).FullName = ""
        InitializeDNSCMDData.Item(index).Description = "Output settings to DnsSettings.txt in the DNS server database directory"
        InitializeDNSCMDData.Item(index).Switch = "/exportsettings"
        InitializeDNSCMDData.Item(index).SyntaxPosition = DefaultSyntaxPosition
        InitializeDNSCMDData.Item(index).Index = index
        ' Export settings attaches no SubCommandsCollection, so that field keeps its default for
        ' this item, the same as the Help entry at the end.
        InitializeDNSCMDData.Item(index).ExecuteOnDBLClick = True

        index += 1
        ReDim Preserve InitializeDNSCMDData.Item(index)
        InitializeDNSCMDData.Item(index).DisplayName = "Offline sign"
        InitializeDNSCMDData.Item(index).FullName = ""
        InitializeDNSCMDData.Item(index).Description = "Offline signing zone files, including key generation/deletion"
        InitializeDNSCMDData.Item(index).Switch = "/offlinesign"
        InitializeDNSCMDData.Item(index).SyntaxPosition = DefaultSyntaxPosition
        InitializeDNSCMDData.Item(index).Index = index
        InitializeDNSCMDData.Item(index).SubCommandsCollection = InitializeDNSCMDOfflineSignData()

        index += 1
        ReDim Preserve InitializeDNSCMDData.Item(index)
        InitializeDNSCMDData.Item(index).DisplayName = "Enum trustpoints"
        InitializeDNSCMDData.Item(index).FullName = ""
        InitializeDNSCMDData.Item(index).Description = "Display active refresh information for all trust points"
        InitializeDNSCMDData.Item(index).Switch = "/enumtrustpoints"
        InitializeDNSCMDData.Item(index).SyntaxPosition = DefaultSyntaxPosition
        InitializeDNSCMDData.Item(index).Index = index
        InitializeDNSCMDData.Item(index).ExecuteOnDBLClick = True
        InitializeDNSCMDData.Item(index).SubCommandsCollection = InitializeDNSCMDEnumTrustPointsData()

        index += 1
        ReDim Preserve InitializeDNSCMDData.Item(index)
        InitializeDNSCMDData.Item(index).DisplayName = "Refresh All TPs"
        InitializeDNSCMDData.Item(index).FullName = ""
        InitializeDNSCMDData.Item(index).Description = "Perform an active refresh on all trust points now"
        InitializeDNSCMDData.Item(index).Switch = "/activerefreshalltrustpoints"
        InitializeDNSCMDData.Item(index).SyntaxPosition = DefaultSyntaxPosition
        InitializeDNSCMDData.Item(index).Index = index
        InitializeDNSCMDData.Item(index).ExecuteOnDBLClick = True
        InitializeDNSCMDData.Item(index).SubCommandsCollection = InitializeDNSCMDActiveRefreshAllTrustPointsData()

        index += 1
        ReDim Preserve InitializeDNSCMDData.Item(index)
        InitializeDNSCMDData.Item(index).DisplayName = "Retrieve RTAs"
        InitializeDNSCMDData.Item(index).FullName = ""
        InitializeDNSCMDData.Item(index).Description = "Retrieve root trust anchors via HTTPS"
        ' The switch is stored in mixed case, exactly as written, unlike the other switches in
        ' this list.
        InitializeDNSCMDData.Item(index).Switch = "/RetrieveRootTrustAnchors"
        InitializeDNSCMDData.Item(index).SyntaxPosition = DefaultSyntaxPosition
        InitializeDNSCMDData.Item(index).Index = index
        InitializeDNSCMDData.Item(index).ExecuteOnDBLClick = True
        InitializeDNSCMDData.Item(index).SubCommandsCollection = InitializeDNSCMDRetrieveRootTrustAnchorsData()

        index += 1
        ReDim Preserve InitializeDNSCMDData.Item(index)
        InitializeDNSCMDData.Item(index).DisplayName = "Statistics"
        InitializeDNSCMDData.Item(index).Description = "Query or clear server statistics data"
        InitializeDNSCMDData.Item(index).Switch = "/statistics"
        InitializeDNSCMDData.Item(index).SyntaxPosition = DefaultSyntaxPosition
        InitializeDNSCMDData.Item(index).Index = index
        InitializeDNSCMDData.Item(index).ExecuteOnDBLClick = True
        InitializeDNSCMDData.Item(index).SubCommandsCollection = InitializeDNSCMDStatisticsData()

        index += 1
        ReDim Preserve InitializeDNSCMDData.Item(index)
        InitializeDNSCMDData.Item(index).DisplayName = "Un-enlist dir part"
        InitializeDNSCMDData.Item(index).FullName = "Un - enlist directory partition"
        InitializeDNSCMDData.Item(index).Description = "Remove a DNS server from the replication set of a DNS application directory partition"
        InitializeDNSCMDData.Item(index).Switch = "/unenlistdirectorypartition"
        InitializeDNSCMDData.Item(index).SyntaxPosition = DefaultSyntaxPosition
        InitializeDNSCMDData.Item(index).Index = index
        InitializeDNSCMDData.Item(index).SubCommandsCollection = InitializeDNSCMDUnEnlistDirectoryPartitionData()

        index += 1
        ReDim Preserve InitializeDNSCMDData.Item(index)
        InitializeDNSCMDData.Item(index).DisplayName = "Write back files"
        InitializeDNSCMDData.Item(index).Description = "Save all zone or root-hint data to a file"
        InitializeDNSCMDData.Item(index).Switch = "/writebackfiles"
        InitializeDNSCMDData.Item(index).SyntaxPosition = DefaultSyntaxPosition
        InitializeDNSCMDData.Item(index).Index = index
        InitializeDNSCMDData.Item(index).ExecuteOnDBLClick = True
        InitializeDNSCMDData.Item(index).SubCommandsCollection = InitializeDNSCMDWriteBackFilesData()

        index += 1
        ReDim Preserve InitializeDNSCMDData.Item(index)
        InitializeDNSCMDData.Item(index).DisplayName = "Zone"
        InitializeDNSCMDData.Item(index).Description = ""
        InitializeDNSCMDData.Item(index).SyntaxPosition = DefaultSyntaxPosition
        InitializeDNSCMDData.Item(index).Index = index
        InitializeDNSCMDData.Item(index).SubCommandsCollection = InitializeDNSCMDZoneData()

        ' Help is the last command. A new command can be appended after it, provided the Count
        ' assignment stays the final statement.
        index += 1
        ReDim Preserve InitializeDNSCMDData.Item(index)
        InitializeDNSCMDData.Item(index).DisplayName = "Help"
        InitializeDNSCMDData.Item(index).Description = ""
        InitializeDNSCMDData.Item(index).Switch = "/?"
        InitializeDNSCMDData.Item(index).SyntaxPosition = DefaultSyntaxPosition
        InitializeDNSCMDData.Item(index).Index = index
        InitializeDNSCMDData.Item(index).ExecuteOnDBLClick = True

        ' index holds the last filled slot, so Count is one more: the 31 commands fill slots 0 to
        ' 30, giving Count = 31. Each new block must keep its increment and ReDim Preserve lines,
        ' or Count and the array length stop matching.
        InitializeDNSCMDData.Count = index + 1
    End Function
End Module

''' <summary>
''' Argument list for /ageallrecords. The array is sized once up front, rather than grown one entry
''' at a time as the root does.
''' </summary>
Module DNSCMDAgeAllRecords
    Public Function InitializeDNSCMDAgeAllRecordsData() As MyCommandItemCollection
        ' Count is set before the array is sized: 6 gives Item(0 To 5), one slot for the server
        ' argument and five for the arguments below. Adding an argument means raising this number
        ' first, or assigning Item(6) throws IndexOutOfRangeException.
        InitializeDNSCMDAgeAllRecordsData.Count = 6
        ' A plain ReDim is enough because nothing has been stored yet; Count - 1 turns the count
        ' into the upper bound.
        ReDim InitializeDNSCMDAgeAllRecordsData.Item(InitializeDNSCMDAgeAllRecordsData.Count - 1)
        ' If we set this property to true, it will scan our command tree 
        ' for subcommands of the currently selected item only.
        InitializeDNSCMDAgeAllRecordsData.ExtractDataOfSelectedItemOnly = False
        ' We've set ExtractDataOfSelectedItemOnly to false, because we only have a single 
        ' sub command here (the Help menu item). Therefore, there is no point
        ' in defining the selected item property.
        InitializeDNSCMDAgeAllRecordsData.IsEndOfBranch = True
        InitializeDNSCMDAgeAllRecordsData.CurrentlySelectedItemIndex = -1
        ' The name of this DNS cmd (parent cmd)
        InitializeDNSCMDAgeAllRecordsData.ParentName = "DNSCMD AgeAllRecords"
        ' Every command has a set of Arguments. The first of these is usually
        ' the server name argument.
        InitializeDNSCMDAgeAllRecordsData.Item(0) = InitializeDNSCMDServerSharedSwitchData()
        ' If the root command is used with other subcommands, then subcommands offer the possibility to choose the arguments
        ' of the root command by including them in the argument collection of this subcommand.
        ' In that case, the argument(s) defined for the root command are subsequently added to the child commands, if these previous
        ' are not already defined.
        ' Of course, one may choose to duplicate the arguments of the root all together - one by one - in the argument collection of this decendents

        Dim argIndex As Integer = 0
        ' argIndex starts at 0 because slot 0 already holds the server argument. Each argument
        ' below is incremented into place before its fields are set, so its Index and its array
        ' slot are always equal, ending at 5.
        Dim argDefinedOnlyOnce, argNodeName, argTree, argHelp As MyCommandItem
        argDefinedOnlyOnce = New MyCommandItem
        argNodeName = New MyCommandItem
        argTree = New MyCommandItem
        argHelp = New MyCommandItem


        argIndex += 1
        argDefinedOnlyOnce.Index = argIndex
        argDefinedOnlyOnce.DisplayName = "Zone Name"
        argDefinedOnlyOnce.InputControlType = InputControlTypeEnum.TextBox
        ' Zone Name is the only argument here marked IsRequired, and its value is free text from a
        ' TextBox.
        argDefinedOnlyOnce.IsRequired = True
        ' Optional coloring of a specific command parts with an individual color, during command-line building
        argDefinedOnlyOnce.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Position 3, directly after the /ageallrecords switch at position 2.
        argDefinedOnlyOnce.SyntaxPosition = CmdArgsSyntaxPosition.CmdArgsThird_rd
        ' Its value is typed by the user
        InitializeDNSCMDAgeAllRecordsData.Item(argIndex) = argDefinedOnlyOnce

        argIndex += 1
        argNodeName.Index = argIndex
        argNodeName.DisplayName = "Node Name"
        argNodeName.Switch = "/nodename"
        argNodeName.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' Creates a one-element combo list. Count is read from Length afterwards, so it becomes 1
        ' and stays in step if the ReDim bound is changed.
        ReDim argNodeName.ComboBoxItems.Item(0)
        argNodeName.ComboBoxItems.Count = argNodeName.ComboBoxItems.Item.Length
        argNodeName.ComboBoxItems.Item(0).DisplayName = "ZoneRoot"
        ' The single preset pairs the display text ZoneRoot with @ stored in its Switch field.
        argNodeName.ComboBoxItems.Item(0).Switch = "@"
        ' Optional coloring of a specific command parts with an individual color, during command-line building
        argNodeName.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Position 4, directly after the zone name.
        argNodeName.SyntaxPosition = CmdArgsSyntaxPosition.CmdArgsForth_th
        ' Its value is selected from a list
        InitializeDNSCMDAgeAllRecordsData.Item(argIndex) = argNodeName

        argIndex += 1
        argTree.Index = argIndex
        argTree.DisplayName = "Tree"
        argTree.Switch = "/tree"
        ' Tree and the /f item below are CheckBox arguments with no typed value; they take
        ' positions 5 and 6.
        argTree.InputControlType = InputControlTypeEnum.CheckBox
        ' Optional coloring of a specific command parts with an individual color, during command-line building
        argTree.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        argTree.SyntaxPosition = CmdArgsSyntaxPosition.CmdArgsFifth_th
        InitializeDNSCMDAgeAllRecordsData.Item(argIndex) = argTree

        ' argF is declared here rather than with the four above, but it follows the same
        ' increment-then-assign pattern and lands in slot 4.
        Dim argF As MyCommandItem = New MyCommandItem
        argIndex += 1
        argF.Index = argIndex
        argF.DisplayName = "Dont Ask For Confirmation"
        argF.Switch = "/f"
        argF.InputControlType = InputControlTypeEnum.CheckBox
        ' Optional coloring of a specific command parts with an individual color, during command-line building
        argF.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        argF.SyntaxPosition = CmdArgsSyntaxPosition.CmdArgsSixth_th
        InitializeDNSCMDAgeAllRecordsData.Item(argIndex) = argF

        argIndex += 1
        argHelp.Index = argIndex
        argHelp.DisplayName = "Help"
        argHelp.Switch = "/?"
        argHelp.ExecuteOnDBLClick = True
        ' Help uses the help background colour instead of the group colour shared by the four
        ' arguments above, and it is flagged with IsHelpItem.
        argHelp.PermanentBgColor = globalHelpItemBackgroundColoR_
        argHelp.IsHelpItem = True
        ' Position 7 is the highest value in the enum, so help follows every other argument; its
        ' slot, 5, is Count - 1.
        argHelp.SyntaxPosition = CmdArgsSyntaxPosition.CmdArgsSeventh_th
        InitializeDNSCMDAgeAllRecordsData.Item(argIndex) = argHelp

    End Function
End Module

''' <summary>
''' Smallest leaf list in this document: the server argument and a help item, with no other
''' arguments.
''' </summary>
Module DNSCMDClearCache
    Public Function InitializeDNSCMDClearCacheData() As MyCommandItemCollection
        ' Two slots: Item(0) for the server argument and Item(1) for help. There is no counter
        ' here, so the help item's Index and its slot are both hard-coded as 1 and must be kept
        ' equal.
        InitializeDNSCMDClearCacheData.Count = 2
        ReDim InitializeDNSCMDClearCacheData.Item(InitializeDNSCMDClearCacheData.Count - 1)
        ' If we set this property to true, it will scan our command tree 
        ' for subcommands of the currently selected item only.
        InitializeDNSCMDClearCacheData.ExtractDataOfSelectedItemOnly = False
        ' We've set ExtractDataOfSelectedItemOnly to false, because we only have a single 
        ' sub command here (the Help menu item). Therefore, there is no point
        ' in defining the selected item property.
        InitializeDNSCMDClearCacheData.IsEndOfBranch = True
        InitializeDNSCMDClearCacheData.CurrentlySelectedItemIndex = -1
        ' The name of this DNS cmd (parent cmd)
        InitializeDNSCMDClearCacheData.ParentName = "DNSCMD ClearCache"
        ' Every command has a set of Arguments. The first of these is usually
        ' the server name argument.
        InitializeDNSCMDClearCacheData.Item(0) = InitializeDNSCMDServerSharedSwitchData()
        ' If the root command is used with other subcommands, then subcommands offer the possibility to choose the arguments
        ' of the root command by including them in the argument collection of this subcommand.
        ' In that case, the argument(s) defined for the root command are subsequently added to the child commands, if these previous
        ' are not already defined.
        ' Of course, one may choose to duplicate the arguments of the root all together - one by one - in the argument collection of this decendents


        Dim argHelp As MyCommandItem
        ' Unlike AgeAllRecords, only the help item is declared, because the server argument comes
        ' ready-made from the shared function above.
        argHelp = New MyCommandItem
        ' This command links to help file for DNSCMD
        argHelp.Index = 1
        argHelp.DisplayName = "Help"
        argHelp.Switch = "/?"
        argHelp.ExecuteOnDBLClick = True
        argHelp.PermanentBgColor = globalHelpItemBackgroundColoR_
        argHelp.IsHelpItem = True
        ' Position 3, right after the /clearcache switch, because this command takes no other
        ' arguments before help.
        argHelp.SyntaxPosition = CmdArgsSyntaxPosition.CmdArgsThird_rd
        InitializeDNSCMDClearCacheData.Item(1) = argHelp

    End Function
End Module

''' <summary>
''' Branch collection: unlike the two argument lists above, it never sets IsEndOfBranch, and it
''' holds subcommand entries rather than argument items.
''' </summary>
Module DNSCMDConfig

    ' In some commands, there are subcommands. Subcommands allow user to pick, in analogy to a proper command,
    ' the argument to pass to the root command.
    Public Function InitializeDNSCMDConfigData() As MyCommandItemCollection
        ' The array is sized first and Count is then read from Length: a bound of 1 gives two
        ' slots and Count = 2. Adding a third subcommand only needs the bound raised to 2 and
        ' Item(2) filled in.
        ReDim InitializeDNSCMDConfigData.Item(1)
        ' This is the number of subcommands
        InitializeDNSCMDConfigData.Count = InitializeDNSCMDConfigData.Item.Length
        ' If we set this property to true, it will scan our command tree 
        ' for subcommands of the currently selected item only.
        InitializeDNSCMDConfigData.ExtractDataOfSelectedItemOnly = True
        ' If my command has subcommands, I'll never define an end of branch.
        ' In this command we only have subcommands not parameters, so the set of parameters
        ' should be empty.
        InitializeDNSCMDConfigData.CurrentlySelectedItemIndex = -1
        ' ParentName follows the "DNSCMD <command>" form used by the other child collections.
        InitializeDNSCMDConfigData.ParentName = "DNSCMD Config"
        InitializeDNSCMDConfigData.Item(0).DisplayName = "Server"
        ' Both subcommands sit at position 3, the slot after the /config switch that the root
        ' entry puts at position 2. Neither assigns a Switch here.
        InitializeDNSCMDConfigData.Item(0).SyntaxPosition = CmdArgsSyntaxPosition.CmdArgsThird_rd
        ' Index is set by hand to match the slot, keeping the same Item(n).Index = n rule the root
        ' keeps with its counter.
        InitializeDNSCMDConfigData.Item(0).Index = 0
        ' The nested collection is built at once, so choosing Config leads to a third level of the
        ' tree for Server and again for Zone below.
        InitializeDNSCMDConfigData.Item(0).SubCommandsCollection = InitializeDNSCMDConfigServerData()
        InitializeDNSCMDConfigData.Item(1).DisplayName = "Zone"
        InitializeDNSCMDConfigData.Item(1).SyntaxPosition = CmdArgsSyntaxPosition.CmdArgsThird_rd
        InitializeDNSCMDConfigData.Item(1).Index = 1
        ' Zone follows the same pattern in slot 1. Any further subcommand needs its own slot, an
        ' Index equal to that slot, and a larger ReDim bound above.
        InitializeDNSCMDConfigData.Item(1).SubCommandsCollection = InitializeDNSCMDConfigZoneData()
    End Function


End Module
