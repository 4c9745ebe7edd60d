''' <summary>
''' Builds the first level of netsh contexts under a tree entry chosen by the caller. It writes
''' straight into the shared NetCommandsVirtualListviewTrEE_ instead of building a local collection.
''' InitializeNetshData creates a 28-slot child array on that entry, then fills each slot in turn
''' with its labels, switch, syntax position and index. Each slot that gets children gets them in
''' one of two ways: a builder returns a collection that is stored on the slot, or a call is handed
''' parentIndeX_ and its return is not stored. Midway through, the shared globalNextSyntaxPosition_
''' is set back to 2, so the order of the builder calls matters.
''' </summary>
Module Netsh_Declarations
    ''' <summary>
    ''' Fills the top-level netsh contexts under tree entry parentIndeX_, which must already exist
    ''' in NetCommandsVirtualListviewTrEE_. Each call puts in a fresh child array, so the earlier
    ''' children and their selection state are dropped.
    ''' </summary>
    Public Function InitializeNetshData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' Upper bound 27 gives 28 slots, 0 through 27. Adding or removing a context means changing
        ' this bound, the Count below and the later slot numbers together. Writing Item(28) throws
        ' IndexOutOfRangeException.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item = New MyCommandItem(27) {}
        ' Count is set by hand rather than read from the array length, so it must stay equal to
        ' the slot count, here 28.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Count = 28
        ' True on this level. The exec collection built in Netsh_Execute sets this flag to False.
        ' That collection also sets IsEndOfBranch and ParentName, and this function sets neither
        ' on its own collection, so both keep their defaults here.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        ' -1 means no slot is selected, since valid selections run from 0 to 27.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.CurrentlySelectedItemIndex = -1


        ' Every entry sets Index equal to its own array slot, here 0. Slots 0 to 21 are kept in
        ' DisplayName order, so inserting one in the middle means renumbering every later Item(n)
        ' and Index pair.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).DisplayName = "AAAA"
        ' FullName is optional per slot. Diagnostics, Help, Network bridge, Remote access, Routing
        ' and Show are given none, so they keep the field's default.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).FullName = "Authentication, Authorization, Accounting, and Auditing"
        ' Switch is written out for each slot rather than taken from DisplayName, because the two
        ' often differ. Adv firewall uses advfirewall, Diagnostics uses diag, IP security uses
        ' ipsec, Network bridge uses bridge and Remote access uses ras. In this function, editing
        ' a DisplayName leaves the keyword unchanged.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).Switch = "aaaa"
        ' All 28 siblings share SyntaxPosition 2, because whichever one is picked fills the same
        ' place in the command. The exec children use 3 and 4, one step past their parent.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SyntaxPosition = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).Index = 0
        ' This context gets its children through a call that is handed parentIndeX_, not through
        ' an assigned SubCommandsCollection as in slot 1. The call comes after this slot's own
        ' fields, so they are already set when it runs. Slots 2, 4, 8, 9 and 13 follow the same
        ' pattern.
        Netsh_AAAA_Declarations.InitializeNetshAAAAData(parentIndeX_)

        ' Adv firewall and Firewall in slot 5 are separate contexts, each with its own switch and
        ' its own builder call. Both sit at syntax position 2 as alternatives to each other.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).DisplayName = "Adv firewall"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).FullName = "Firewall with Advanced Security"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).Switch = "advfirewall"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SyntaxPosition = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).Index = 1
        ' Here the returned collection becomes this slot's children. The function is given no
        ' index, so this line is all that ties its result to slot 1.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection = Advfirewall.InitializeNetshadvfirewallData()

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).DisplayName = "DHCP"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).FullName = "Dynamic Host Configuration Protocol"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).Switch = "dhcp"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SyntaxPosition = 2
        ' IsProCommand is set only on slots 2, 9, 15, 16 and 21. Every other slot keeps the
        ' field's default.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).IsProCommand = True
        ' The IsProCommand flag is already set on this slot before its builder call below runs.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).Index = 2
        ' Only parentIndeX_ is passed, not the slot number 2, so moving DHCP to another slot here
        ' gives the callee no sign of the move. When this call runs, this function has not yet
        ' written slots 3 to 27, and they still hold what the new array gave them.
        DHCP_Declarations.InitializeNetshDHCPData(parentIndeX_)

        ' DHCP client is a separate context from DHCP in slot 2, with its own switch, dhcpclient.
        ' Unlike its neighbour, it is not marked IsProCommand.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(3).DisplayName = "DHCP client"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(3).FullName = "Dynamic Host Configuration Protocol Client"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(3).Switch = "dhcpclient"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(3).SyntaxPosition = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(3).Index = 3
        ' The returned collection takes the place of whatever SubCommandsCollection the slot held.
        ' The slot array was created at the top of this function, so nothing earlier is lost.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(3).SubCommandsCollection = Netsh_DHCPClient.InitializeNetshDHCPClientData()


        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).DisplayName = "Diagnostics"
        ' Diagnostics and Network bridge in slot 13 are the only slots filled through a call
        ' handed parentIndeX_ that are given no FullName.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).Switch = "diag"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SyntaxPosition = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).Index = 4
        Diagnostics.InitializeNetshDiagnosticsData(parentIndeX_)

        ' Firewall is kept apart from Adv firewall in slot 1. The two have different switches and
        ' different builders, and neither is marked IsProCommand.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(5).DisplayName = "Firewall"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(5).FullName = "Windows Firewall"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(5).Switch = "firewall"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(5).SyntaxPosition = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(5).Index = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(5).SubCommandsCollection = Netsh_Firewall.InitializeNetshFirewallData()

        ' Help is assigned no SubCommandsCollection here, unlike the slots around it.
        ' ExecuteOnDBLClick is set on this slot and on Dump in slot 23.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(6).DisplayName = "Help"
        ' After this function, Help carries only DisplayName, Switch, SyntaxPosition, Index and
        ' ExecuteOnDBLClick. It has no FullName and no child collection.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(6).Switch = "help"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(6).SyntaxPosition = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(6).Index = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(6).ExecuteOnDBLClick = True

        ' HTTP and Win HTTP in slot 18 are separate contexts. Only Win HTTP is set up after
        ' globalNextSyntaxPosition_ is reset to 2.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(7).DisplayName = "HTTP"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(7).FullName = "Hyper Text Transfer Protocol"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(7).Switch = "http"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(7).SyntaxPosition = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(7).Index = 7
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(7).SubCommandsCollection = Netsh_HTTP.InitializeNetshHTTPData()

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).DisplayName = "Interface"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).FullName = "Network Interface"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).Switch = "interface"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SyntaxPosition = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).Index = 8
        Netsh_interface_declarations.InitializeNetshInterfaceData(parentIndeX_)

        ' IP security and DHCP in slot 2 are the only slots that are both marked IsProCommand and
        ' filled through a call handed parentIndeX_. Remote access, Routing and WLAN are also
        ' IsProCommand, but they get returned collections.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).DisplayName = "IP security"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).FullName = "Internet Protocol Security"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).Switch = "ipsec"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SyntaxPosition = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).IsProCommand = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).Index = 9
        IPSecurity.InitializeNetshIPSecurityData(parentIndeX_)

        ' LAN is the wired counterpart of WLAN in slot 21. The two differ in slot, switch and
        ' IsProCommand, which only WLAN has.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(10).DisplayName = "LAN"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(10).FullName = "Wired Local Area Network"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(10).Switch = "lan"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(10).SyntaxPosition = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(10).Index = 10
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(10).SubCommandsCollection = LAN.InitializeNetshLANData()

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(11).DisplayName = "NAP"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(11).FullName = "Network Access Protection"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(11).Switch = "nap"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(11).SyntaxPosition = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(11).Index = 11
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(11).SubCommandsCollection = NAP.InitializeNetshNAPData()

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(12).DisplayName = "Net IO"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(12).FullName = "Network Input Output"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(12).Switch = "netio"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(12).SyntaxPosition = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(12).Index = 12
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(12).SubCommandsCollection = NetIO.InitializeNetshNetIOData()


        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).DisplayName = "Network bridge"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).Switch = "bridge"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).SyntaxPosition = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(13).Index = 13
        ' Network bridge is the last slot in this list filled through a call handed parentIndeX_.
        ' Every later slot that has children gets them as a returned collection.
        Netsh_NetworkBridge.InitializeNetshNetworkBridgeData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(14).DisplayName = "P2P"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(14).FullName = "Peer-to-Peer Networking"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(14).Switch = "p2p"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(14).SyntaxPosition = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(14).Index = 14
        ' With no parentheses this is still a call with no arguments, the same as the calls
        ' written with (). It is not a delegate reference.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(14).SubCommandsCollection = P2P.InitializeNetshP2PData

        ' Remote access and Routing in slot 16 are consecutive IsProCommand slots. Neither has a
        ' FullName, and both take their children from returned collections.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(15).DisplayName = "Remote access"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(15).Switch = "ras"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(15).SyntaxPosition = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(15).Index = 15
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(15).IsProCommand = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(15).SubCommandsCollection = RemoteAccess.InitializeNetshRemoteAccessData()

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(16).DisplayName = "Routing"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(16).Switch = "routing"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(16).SyntaxPosition = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(16).Index = 16
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(16).IsProCommand = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(16).SubCommandsCollection = Routing.InitializeNetshRoutingData()

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(17).DisplayName = "RPC"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(17).FullName = "Remote Procedure Call"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(17).Switch = "rpc"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(17).SyntaxPosition = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(17).Index = 17
        ' RPC.InitializeNetshRPCData is called without parentheses, like the P2P builder in slot
        ' 14 and the WinHTTP builder in slot 18. It still runs at this point, before
        ' globalNextSyntaxPosition_ is reset, so it sees the value left by the earlier builders.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(17).SubCommandsCollection = RPC.InitializeNetshRPCData

        'IMPORTANT: resume branching at initial start-syntax-position
        globalNextSyntaxPosition_ = 2

        ' This function assigns globalNextSyntaxPosition_ only just before slot 18. The calls for
        ' slots 0 to 17 see whatever value it held before this function ran, and each later call
        ' sees what the one before left behind. Moving the reset changes which contexts start from
        ' 2.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(18).DisplayName = "Win HTTP"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(18).FullName = "Windows Hypertext Transfer Protocol "
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(18).Switch = "winhttp"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(18).SyntaxPosition = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(18).Index = 18
        ' The WinHTTP builder is the first call this function makes after setting
        ' globalNextSyntaxPosition_ back to 2.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(18).SubCommandsCollection = WinHTTP.InitializeNetshWinHTTPData

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(19).DisplayName = "WINS"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(19).FullName = "Windows Internet Name Service"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(19).Switch = "wins"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(19).SyntaxPosition = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(19).Index = 19
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(19).SubCommandsCollection = WINS.InitializeNetshWINSData()

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(20).DisplayName = "WinSock"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(20).FullName = "Windows Sockets "
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(20).Switch = "winsock"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(20).SyntaxPosition = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(20).Index = 20
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(20).SubCommandsCollection = WinSock.InitializeNetshWinSockData()

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(21).DisplayName = "WLAN"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(21).FullName = "Wireless local area network"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(21).Switch = "wlan"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(21).SyntaxPosition = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(21).IsProCommand = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(21).Index = 21
        ' WLAN is the last IsProCommand slot. None of slots 22 to 27 sets the flag.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(21).SubCommandsCollection = WLAN.InitializeNetshWLANData()

        ' Slots 22 to 27 form a second group that is not in DisplayName order: Remote machine,
        ' Dump, Execute, Helper, Show, Set. A new entry can go anywhere in this group, but its
        ' Index must still match its slot, and the array bound and Count must grow with it.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(22).DisplayName = "Remote machine"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(22).FullName = "Administer a Remote Computer using Netsh"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(22).SyntaxPosition = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(22).Index = 22
        ' NoExecute is set on this slot only, within this list. Like Helper in slot 25, it has no
        ' Switch assigned.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(22).NoExecute = True
        ' Setting NoExecute does not stop this slot from also receiving a child collection. Both
        ' are set on it.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(22).SubCommandsCollection = NetshRemoteComputer.InitializeNetshRemoteComputerData()

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(23).DisplayName = "Dump"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(23).FullName = "Display Configuration Script"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(23).Switch = "dump"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(23).SyntaxPosition = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(23).Index = 23
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(23).ExecuteOnDBLClick = True
        ' Dump both runs on double click and has its own children, unlike Help, which has only the
        ' double-click flag.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(23).SubCommandsCollection = NetshDump.InitializeNetshDumpData()

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(24).DisplayName = "Execute"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(24).FullName = "Load a Script File and Run Commands from it"
        ' The exec branch built in Netsh_Execute has two children. One is a required Script File
        ' text box with a file-open browser and automatic quoting. The other is a /? Help item
        ' that runs on double click. That collection is marked IsEndOfBranch.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(24).Switch = "exec"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(24).SyntaxPosition = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(24).Index = 24
        ' The exec children fill syntax positions 3 and 4, directly after this slot's 2.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(24).SubCommandsCollection = Netsh_Execute.InitializeNetshExecuteData()

        ' Helper lacks a Switch, as Remote machine in slot 22 does, but unlike that slot it is not
        ' marked NoExecute.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(25).DisplayName = "Helper"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(25).FullName = "Helper Dynamic-Link Library Configuration"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(25).SyntaxPosition = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(25).Index = 25
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(25).SubCommandsCollection = NetshHelper.InitializeNetshHelperData()

        ' Show sits in slot 26 and Set in slot 27, the array's upper bound. Appending after it needs
        ' the bound and Count raised first.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(26).DisplayName = "Show"
        ' Show has a switch but no FullName, the same shape as Help in slot 6. Unlike Help, it is
        ' not marked ExecuteOnDBLClick, and it does get children.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(26).Switch = "show"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(26).SyntaxPosition = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(26).Index = 26
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(26).SubCommandsCollection = Netsh_Show.InitializeNetshShowData()

        ' Set (file, machine, mode) comes from its own builder, like Show above.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(27).DisplayName = "Set"
        ' Slot 27 is where the Count of 28 comes from: the last valid index, 27, plus one. Writing
        ' a slot 28 needs the array bound, Count and this pairing raised together.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(27).FullName = "Set Configuration Information"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(27).Switch = "set"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(27).SyntaxPosition = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(27).Index = 27
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(27).SubCommandsCollection = Netsh_Set.InitializeNetshSetData()


    End Function
End Module
