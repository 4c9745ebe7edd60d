''' <summary>
''' Builds the top-level Netsh RemoteAccess menu as a fixed array of 13 entries, each at syntax
''' position 3 and indexed by its slot. Most entries get their child menu by calling another
''' module's initializer right here, so one call builds the whole subtree below this level at once.
''' Dump and Help carry no child menu and are flagged to run on double-click instead. The shared
''' globalNextSyntaxPosition_ is set to 3 just before the IPv6 child menu is built, because
''' initializers such as the WANPorts ones derive their positions from that global.
''' </summary>
Module RemoteAccess
    Public Function InitializeNetshRemoteAccessData() As MyCommandItemCollection
        Dim CommandItemCollection As New MyCommandItemCollection

        Dim C As Integer = 0
        ' The array is sized up front: upper bound 12 gives slots 0 to 12, which must match Count
        ' = 13 and the number of blocks filled below, so adding an entry means raising both
        ' numbers together.
        ReDim CommandItemCollection.Item(12)
        CommandItemCollection.Count = 13
        CommandItemCollection.ExtractDataOfSelectedItemOnly = True
        ' -1 lies outside the valid slot range 0 to 12, so the collection starts with no entry
        ' selected.
        CommandItemCollection.CurrentlySelectedItemIndex = -1
        CommandItemCollection.ParentName = "Netsh RemoteAccess"

        ' C is the slot being filled and is copied into Index, so each entry's Index equals its
        ' array position; the C += 1 after each block moves to the next slot, e.g. AAAA is 0, Add
        ' 1, Help 10.
        CommandItemCollection.Item(C).DisplayName = "AAAA"
        CommandItemCollection.Item(C).FullName = "Authentication, Authorization, Accounting, and Auditing"
        CommandItemCollection.Item(C).Switch = "aaaa"
        CommandItemCollection.Item(C).SyntaxPosition = 3
        CommandItemCollection.Item(C).Index = C
        ' The child initializer runs now, during this call, and its finished collection is stored
        ' on the entry rather than being built when the entry is first opened.
        CommandItemCollection.Item(C).SubCommandsCollection = RemoteAccess_AAAA.InitializeNetshRemoteAccessAAAAData()
        C += 1

        CommandItemCollection.Item(C).DisplayName = "Add"
        CommandItemCollection.Item(C).FullName = "Add Configuration Entry"
        CommandItemCollection.Item(C).Switch = "add"
        CommandItemCollection.Item(C).SyntaxPosition = 3
        CommandItemCollection.Item(C).Index = C
        CommandItemCollection.Item(C).SubCommandsCollection = RemoteAccess_RemoteAccess_Add.InitializeNetshRemoteAccessRemoteAccessAddData()
        C += 1

        CommandItemCollection.Item(C).DisplayName = "AppleTalk"
        CommandItemCollection.Item(C).Switch = "appletalk"
        CommandItemCollection.Item(C).SyntaxPosition = 3
        CommandItemCollection.Item(C).Index = C
        CommandItemCollection.Item(C).SubCommandsCollection = RemoteAccess_AppleTalk.InitializeNetshRemoteAccessAppleTalkData()
        C += 1

        CommandItemCollection.Item(C).DisplayName = "Delete"
        CommandItemCollection.Item(C).FullName = "Delete Configuration Entry"
        CommandItemCollection.Item(C).Switch = "delete"
        CommandItemCollection.Item(C).SyntaxPosition = 3
        CommandItemCollection.Item(C).Index = C
        CommandItemCollection.Item(C).SubCommandsCollection = RemoteAccess_RemoteAccess_Delete.InitializeNetshRemoteAccessRemoteAccessDeleteData()
        C += 1

        CommandItemCollection.Item(C).DisplayName = "Diagnostics"
        CommandItemCollection.Item(C).Switch = "diagnostics"
        CommandItemCollection.Item(C).SyntaxPosition = 3
        CommandItemCollection.Item(C).Index = C
        CommandItemCollection.Item(C).SubCommandsCollection = RemoteAccess_Diagnostics.InitializeNetshRemoteAccessDiagnosticsData()
        C += 1

        CommandItemCollection.Item(C).DisplayName = "Dump"
        CommandItemCollection.Item(C).FullName = "Display Configuration Script"
        CommandItemCollection.Item(C).Switch = "dump"
        CommandItemCollection.Item(C).SyntaxPosition = 3
        CommandItemCollection.Item(C).Index = C
        ' Unlike the entries above, Dump gets no SubCommandsCollection; as a leaf that runs on
        ' double-click, the path ends here.
        CommandItemCollection.Item(C).ExecuteOnDBLClick = True
        CommandItemCollection.Item(C).IsLeaf = True
        C += 1

        CommandItemCollection.Item(C).DisplayName = "IP"
        CommandItemCollection.Item(C).FullName = "Internet Protocol V4"
        CommandItemCollection.Item(C).Switch = "ip"
        CommandItemCollection.Item(C).SyntaxPosition = 3
        CommandItemCollection.Item(C).Index = C
        CommandItemCollection.Item(C).SubCommandsCollection = RemoteAccess_IP.InitializeNetshRemoteAccessIPData()
        C += 1

        CommandItemCollection.Item(C).DisplayName = "IPX"
        CommandItemCollection.Item(C).FullName = "Internetwork Packet Exchange"
        CommandItemCollection.Item(C).Switch = "ipx"
        CommandItemCollection.Item(C).SyntaxPosition = 3
        CommandItemCollection.Item(C).Index = C
        CommandItemCollection.Item(C).SubCommandsCollection = Remote_Access_IPX.InitializeNetshRemoteAccessIPXData()
        C += 1

        CommandItemCollection.Item(C).DisplayName = "Set"
        CommandItemCollection.Item(C).FullName = "Set Configuration Information"
        CommandItemCollection.Item(C).Switch = "set"
        CommandItemCollection.Item(C).SyntaxPosition = 3
        CommandItemCollection.Item(C).Index = C
        CommandItemCollection.Item(C).SubCommandsCollection = RemoteAccess_RemoteAccess_Set.InitializeNetshRemoteAccessRemoteAccessSetData()
        C += 1

        CommandItemCollection.Item(C).DisplayName = "Show"
        CommandItemCollection.Item(C).FullName = "Show Information"
        CommandItemCollection.Item(C).Switch = "show"
        CommandItemCollection.Item(C).SyntaxPosition = 3
        CommandItemCollection.Item(C).Index = C
        CommandItemCollection.Item(C).SubCommandsCollection = RemoteAccess_RemoteAccess_Show.InitializeNetshRemoteAccessRemoteAccessShowData()
        C += 1

        CommandItemCollection.Item(C).DisplayName = "Help"
        CommandItemCollection.Item(C).Switch = "?"
        CommandItemCollection.Item(C).SyntaxPosition = 3
        CommandItemCollection.Item(C).Index = C
        ' Help runs on double-click like Dump, but it is not flagged IsLeaf and has no child menu.
        CommandItemCollection.Item(C).ExecuteOnDBLClick = True
        C += 1

        ' The global is pinned to 3, this level's position, immediately before the IPv6
        ' initializer runs below, so that call starts from a known value whatever the earlier
        ' child initializers left in it.
        globalNextSyntaxPosition_ = 3
        CommandItemCollection.Item(C).DisplayName = "IPv6"
        CommandItemCollection.Item(C).FullName = "Internet Protocol V6"
        CommandItemCollection.Item(C).Switch = "ipv6"
        CommandItemCollection.Item(C).SyntaxPosition = 3
        CommandItemCollection.Item(C).Index = C
        CommandItemCollection.Item(C).SubCommandsCollection = Netsh_RemoteAccess_IPv6.InitializeNetshRemoteAccessIPv6Data()
        C += 1

        ' Slot 12 is the last one, so no C += 1 follows; an entry added after it needs that
        ' increment restored first.
        CommandItemCollection.Item(C).DisplayName = "Demand dial"
        CommandItemCollection.Item(C).Switch = "demanddial"
        CommandItemCollection.Item(C).SyntaxPosition = 3
        CommandItemCollection.Item(C).Index = C
        CommandItemCollection.Item(C).SubCommandsCollection = RemoteAccess_DemandDial.InitializeNetshRemoteAccessDemandDialData()

        Return CommandItemCollection
    End Function
End Module
