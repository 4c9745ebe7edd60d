''' <summary>
''' Builds the fixed top-level table of network administration commands in one pass and stores it in
''' the module's public collection. The function sizes the Item array to 46 slots and then moves a
''' counter from 0 to 45, writing one command into each slot. Every slot gets labels, a launch
''' string in Switch and behaviour flags. Most command-line tools also get a child collection
''' returned by that tool's own initializer, while console-style tools get none. Netsh is handled
''' differently: its slot number goes to a separate routine and to netshParentIndeX_. A shared
''' globalNextSyntaxPosition_ value is reset before some child builds, so the order of the blocks
''' matters.
''' </summary>
Module Netcommands_Declaration
    ''' <summary>
    ''' Module-wide collection that the function below fills in place rather than building a local
    ''' copy; after the fill, slot k holds the command whose Index field is also k.
    ''' </summary>
    Public NetCommandsVirtualListviewTrEE_ As MyCommandItemCollection
    ''' <summary>
    ''' Works through 46 blocks of the same shape, one per slot, in the order they appear. A block
    ''' either attaches a child collection from a per-tool initializer or leaves the slot as a
    ''' standalone entry. Adding or removing a block means changing both the ReDim bound and Count
    ''' to match.
    ''' </summary>
    Function InitializeNetCommandsListvieTreE_Items() As MyCommandItemCollection
        ' Starts at -1 so the increment at the top of the first block lands on slot 0; after the
        ' last block it holds 45, the final valid index.
        Dim nextItem As Integer = -1
        Dim currentCommand As New MyCommandItem

        'Net commands.
        ReDim NetCommandsVirtualListviewTrEE_.Item(45)
        ' The ReDim just above gives indices 0 through 45, which is 46 slots, and Count repeats
        ' that number by hand. There are exactly 46 blocks below, from ARP at 0 to TAPI at 45. A
        ' new entry needs the bound raised to 46 and Count to 47; otherwise writing Item(46) falls
        ' outside the array.
        NetCommandsVirtualListviewTrEE_.Count = 46
        ' Set once on the collection as a whole, not on individual slots, so it applies equally to
        ' every entry written below.
        NetCommandsVirtualListviewTrEE_.ExtractDataOfSelectedItemOnly = True
        ' -1 lies outside the valid range 0..45, so right after this function runs no slot is
        ' recorded as the selected one.
        NetCommandsVirtualListviewTrEE_.CurrentlySelectedItemIndex = -1


        ' Each block advances nextItem first and then writes only to Item(nextItem), so a block
        ' never touches a neighbouring slot. Slot 0 here.
        nextItem = nextItem + 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = "ARP"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = "Address Resolution Protocol Tool"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Description = _
                                    "Display and modify the IP - to - Physical address " & _
                                    "translation tables used by address resolution protocol (ARP)."
        ' Every top-level entry in this function sets SyntaxPosition to 1, including the three
        ' container entries at the end.
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        ' Switch holds the text that names the command. Here it is a bare program name; other
        ' entries store a console file such as "dhcpmgmt.msc" or a name plus argument such as
        ' "dnsmgmt.msc /s" in the same field.
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Switch = "Arp"
        ' Index copies the slot number, so each item carries its own position; the two stay equal
        ' only while nothing reorders the array after this function.
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem

        ' IsCommandRoot marks the slot as the head of a command. The last three entries (Terminal
        ' / RDP, NFS, TAPI) leave it unset and have no Switch, serving only as holders for their
        ' child collections.
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True
        ' ARP's initializer runs at this moment and its returned collection is stored on the slot,
        ' so building every sub-tree happens inside this one function call, in block order.
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SubCommandsCollection = ARP.InitializeARPData()


        ' Slot 1. It has the same shape as ARP: a command-line tool whose child entries come from
        ' the BrowStat initializer.
        nextItem = nextItem + 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = "Browser stats"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = "Browser Statistics Utility"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Description = "manage computer browser service"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Switch = "Browstat"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True

        NetCommandsVirtualListviewTrEE_.Item(nextItem).SubCommandsCollection = BrowStat.InitializeBrowStatData()


        ' Slot 2, the first entry that also sets IsProCommand.
        nextItem = nextItem + 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = "DC diagnostic"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = "Domain Controller Diagnostic Tool"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Description = "Analyze the state of domain " & _
                                    "controllers in a forest or enterprise and " & _
                                    "report any problems to assist in troubleshooting"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Switch = "Dcdiag"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True

        ' IsProCommand is set on exactly six entries: DC diagnostic, DNS command, DNS lint,
        ' NetDom, Path ping and Rep admin. Every other slot leaves it unassigned.
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsProCommand = True

        NetCommandsVirtualListviewTrEE_.Item(nextItem).SubCommandsCollection = DCDiagnostics.InitializeDCDiagnosticsData()


        ' Slot 3, the first console-style entry. Its Switch is a console file rather than a
        ' program name, and it gets no child collection.
        nextItem = nextItem + 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = "DHCP"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = "Dynamic Host Configuration " & _
                                            "Protocol Management Console"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Description = "configure and manage the " & _
                                    "Dynamic Host Configuration " & _
                                    "Protocol (DHCP) service"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Switch = "dhcpmgmt.msc"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True

        ' IsGUITool and ExecuteOnDBLClick are set together on all 13 GUI entries: DHCP, Net Policy
        ' Srv, DNS, IAS, Wireless, Net Connectns, Network monitor, NLB manager, POP3, RRAS, Shared
        ' folders, WINS and NAP Client Config. None of those 13 receives a SubCommandsCollection.
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsGUITool = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).ExecuteOnDBLClick = True


        ' Slot 4, another GUI console entry. Its Description is built from five string literals
        ' joined with &, so any spacing between the pieces has to live inside the literals.
        nextItem = nextItem + 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = "Net Policy Srv"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = "Network Policy Server"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Description = "Configure and manage Network " & _
                                    "Policy Server settings. create and enforce" & _
                                    " organization-wide network access policies " & _
                                    "for client health, connection request " & _
                                    "authentication and connection request authorization"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Switch = "nps.msc"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True

        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsGUITool = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).ExecuteOnDBLClick = True


        ' Slot 5. This is a command-line tool with children, but unlike Get MAC or IP config it
        ' does not set ExecuteOnDBLClick.
        nextItem = nextItem + 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = "DHCP locator"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = "DHCP Server Locator Utility"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Description = "locate or find DHCP Servers "
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Switch = "Dhcploc"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SubCommandsCollection = DHCPLocator.InitializeDHCPLocatorData()


        ' Slot 6, the GUI console for DNS, which sits next to the command-line DNS tools in slots
        ' 7 and 8.
        nextItem = nextItem + 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = "DNS"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = "Domanin Name System Management"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Description = _
                                "Manage the Domain Name System (DNS) service, " & _
                                "which translates DNS computer names to IP addresses."
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        ' Switch here holds a file name followed by an argument, so the field carries a whole
        ' command line and is not limited to a bare name.
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Switch = "dnsmgmt.msc /s"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsGUITool = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).ExecuteOnDBLClick = True


        ' Slot 7. It has no Description, only DisplayName and FullName as labels, and gets its
        ' children from DNSCMD.
        nextItem = nextItem + 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = "DNS command"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = "Domain Name System Server Troubleshooting Tool"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Switch = "Dnscmd"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True

        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsProCommand = True

        NetCommandsVirtualListviewTrEE_.Item(nextItem).SubCommandsCollection = DNSCMD.InitializeDNSCMDData()


        ' Slot 8, a flagged command-line tool like slot 7.
        nextItem = nextItem + 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = "DNS lint"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = "Verify domain name registration and DNS records"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Switch = "Dnslint"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsProCommand = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SubCommandsCollection = DNSLint.InitializeDNSLintData()


        ' Slot 9. This is the first command-line entry that also sets ExecuteOnDBLClick.
        nextItem = nextItem + 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = "Get MAC"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = "Get Media Access Control Address"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Switch = "Getmac"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        ' Command-line entries that set ExecuteOnDBLClick are Get MAC, IAS parse, IP config, NBT
        ' statistics, Net capture, Net diagnostics, Net statistics, NS lookup and RIS setup. Each
        ' of these nine also gets a child collection.
        NetCommandsVirtualListviewTrEE_.Item(nextItem).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SubCommandsCollection = GetMAC.InitializeGetMACData()


        ' Slot 10, the GUI console for IAS; slot 11 is the matching command-line tool with
        ' children.
        nextItem = nextItem + 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = "IAS"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = "Internet Authentication Service Management Console"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Switch = "Ias.msc"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsGUITool = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).ExecuteOnDBLClick = True


        nextItem = nextItem + 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = "IAS parse"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = "Internet Authentication Service Parse Tool"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Switch = "Iasparse"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SubCommandsCollection = IASParse.InitializeIASParseData()


        ' Slot 12. This is a GUI entry whose Switch runs a program with an applet file as its
        ' argument.
        nextItem = nextItem + 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = "Wireless"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = "Infrared and Wireless Link Configuration"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        ' The program and the applet file stay together in one Switch string, which is the same
        ' form as the DNS console's name-plus-argument value.
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Switch = "Control.exe irprops.cpl"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsGUITool = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).ExecuteOnDBLClick = True


        ' Slot 13. Its child collection comes from IPConfig, and the call continues onto the next
        ' line.
        nextItem = nextItem + 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = "IP config"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = "Internet Protocol Configuration Utility"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Description = "Display all current TCP/IP network configuration values " & _
                                    "and refresh Dynamic Host Configuration Protocol (DHCP) and " & _
                                    "Domain Name System (DNS) settings"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Switch = "Ipconfig"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        NetCommandsVirtualListviewTrEE_.Item(nextItem).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SubCommandsCollection = _
            IPConfig.InitializeIPConfigData()


        ' Slot 14, a command-line tool with children and a Description.
        nextItem = nextItem + 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = "IPX route"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = "NWLink IPX Routing and Source Routing Control Program"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Description = "Display and modify information about " & _
                                    "the routing tables used by the IPX protocol"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Switch = "Ipxroute"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SubCommandsCollection = IPXRoute.InitializeIPXRouteData()

        ' Slot 15, a command-line tool with children and no Description.
        nextItem = nextItem + 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = "Mac file"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = "File Server for Macintosh Manager"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Switch = "Macfile"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SubCommandsCollection = MacFile.InitializeMacFileData()

        ' Slot 16.
        nextItem = nextItem + 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = "MR info"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = "Multicast Router Information Command"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Switch = "Mrinfo"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SubCommandsCollection = MrInfo.InitializeMrInfoData()


        ' Slot 17, the NetBIOS statistics tool, which is one of the nine command-line entries set
        ' for double-click.
        nextItem = nextItem + 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = "NBT statistics"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = "Netbios over TCP/IP Statistics"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Description = "Display protocol statistics and " & _
                                    "current TCP/IP connections using NBT " & _
                                    "(NetBIOS over TCP/IP)."
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Switch = "Nbtstat"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        NetCommandsVirtualListviewTrEE_.Item(nextItem).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SubCommandsCollection = NBTStatistics.InitializeNBTStatisticsData()


        ' Slot 18. Only DisplayName and Switch label this entry, because it sets neither FullName
        ' nor Description.
        nextItem = nextItem + 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = "Net"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Switch = "Net"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SubCommandsCollection = Net.InitializeNetData()


        ' Slot 19, a command-line tool that has both children and the double-click flag.
        nextItem = nextItem + 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = "Net capture"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = "Network Monitor Capture Utility"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Description = "capture data frames transferred over the network"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Switch = "Netcap"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).ExecuteOnDBLClick = True

        NetCommandsVirtualListviewTrEE_.Item(nextItem).SubCommandsCollection = NetCapture.InitializeNetCaptureData()


        ' Slot 20. Its Switch is a control-panel file given directly, while the Wireless entry
        ' goes through a program with the applet as its argument.
        nextItem = nextItem + 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = _
            "Net Connectns"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = _
            "manage Network Connections"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Switch = "Ncpa.cpl"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsGUITool = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).ExecuteOnDBLClick = True


        ' Slot 21, a command-line tool with children and the double-click flag.
        nextItem = nextItem + 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = "Net diagnostics"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = "Network Connectivity Tester"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Description = "isolate networking and connectivity problems"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Switch = "Netdiag"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SubCommandsCollection = NetDiagnostics.InitializeNetDiagnosticsData()


        ' Slot 22, one of the six entries flagged with IsProCommand.
        nextItem = nextItem + 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = "NetDom"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = "Windows Domain Manager"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Switch = "Netdom"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True

        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsProCommand = True

        NetCommandsVirtualListviewTrEE_.Item(nextItem).SubCommandsCollection = NetDom.InitializeNetDomData()


        ' Slot 23.
        nextItem = nextItem + 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = "NL test"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = "NetLogon Test"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Switch = "Nltest"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True

        NetCommandsVirtualListviewTrEE_.Item(nextItem).SubCommandsCollection = NLTest.InitializeNLTestData()

        'Netsh.
        nextItem = nextItem + 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = "Netsh"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = "Network Shell Commands"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Switch = "Netsh"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        ' Stores this slot's number in netshParentIndeX_, which is 24 with the current order.
        ' Because the value comes from nextItem rather than a literal, it stays correct if entries
        ' are inserted above Netsh.
        netshParentIndeX_ = nextItem
        ' Netsh gets no SubCommandsCollection assignment in this block. The routine is called as a
        ' statement with the slot number instead, so any children for this slot must be attached
        ' by that routine through the index. Index and IsCommandRoot are already written before
        ' the call.
        Netsh_Declarations.InitializeNetshData(nextItem)

        ' Slot 25. The counter simply moves on after the Netsh call, so that routine does not
        ' change which slot comes next.
        nextItem = nextItem + 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = "Net statistics"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = "TCP/IP Network Connection Statistics"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Switch = "Netstat"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        NetCommandsVirtualListviewTrEE_.Item(nextItem).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SubCommandsCollection = _
            NetStatistics.InitializeNetStatsData()

        ' Slot 26, a GUI entry with no FullName, which leaves DisplayName as its only label.
        nextItem = nextItem + 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = "Network monitor"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Switch = "netmon.exe"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsGUITool = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).ExecuteOnDBLClick = True


        ' Slot 27.
        nextItem = nextItem + 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = "NLB manager"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = "Network Load Balancing Manager"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Switch = "Nlbmgr.exe"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem

        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsGUITool = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).ExecuteOnDBLClick = True


        ' Slot 28. It gets a child collection from NSLookup and the double-click flag, but this
        ' block never assigns Switch.
        nextItem = nextItem + 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = "NS lookup"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = "Domain Name System Lookup Utility"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1

        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        NetCommandsVirtualListviewTrEE_.Item(nextItem).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SubCommandsCollection = _
            NSLookup.InitializeNSLookupData()


        ' Slot 29. Its long explanatory text goes into FullName, and Description is not set.
        nextItem = nextItem + 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = "Path ping"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = _
                                "view information about network latency " & _
                                "and network loss at intermediate hops " & _
                                "between a source and destination"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Switch = "Pathping"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsProCommand = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SubCommandsCollection = PathPing.InitializePathPingData()


        ' Slot 30, a command-line tool with children and no double-click flag.
        nextItem = nextItem + 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = "Ping"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = "Verify IP-level connectivity to another TCP/IP computer"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Switch = "Ping"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SubCommandsCollection = Ping.InitializePingData()


        ' Slot 31, a GUI console entry.
        nextItem = nextItem + 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = "POP3"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = "Post office protocol version 3 Service Management Console"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Switch = "P3server.msc"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsGUITool = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).ExecuteOnDBLClick = True


        nextItem = nextItem + 1
        ' globalNextSyntaxPosition_ is set to 1 before PortQuery's initializer runs a few lines
        ' down. That call sees 1 unless something changes the value in between, whatever earlier
        ' initializers left in it. Slot 32.
        globalNextSyntaxPosition_ = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = "Port query"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = _
                                "query status of TCP and UDP ports"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Switch = "Portqry"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SubCommandsCollection = _
            PortQuery.InitializePortQueryData()


        nextItem = nextItem + 1
        ' The same reset to 1 comes before RasDial's initializer for slot 33, so the value that
        ' PortQuery's initializer may have left behind does not carry over.
        globalNextSyntaxPosition_ = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = "Ras dial"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = "Remote Access Service Dialing automation"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Switch = "Rasdial"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SubCommandsCollection = RasDial.InitializeRasDialData()


        ' Slot 34. This block does not reset globalNextSyntaxPosition_, so RepAdmin's initializer
        ' sees whatever value was left after the Ras dial block.
        nextItem = nextItem + 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = "Rep admin"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = "active directory Replication Diagnostics Tool"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Switch = "Repadmin"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem

        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsProCommand = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SubCommandsCollection = RepAdmin.InitializeRepAdminData()


        nextItem = nextItem + 1
        ' Reset to 1 again before Risetup's initializer. Slot 35 is also one of the command-line
        ' entries set for double-click.
        globalNextSyntaxPosition_ = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = "RIS setup"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = "Remote Installation Services Setup"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Switch = "Risetup"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        NetCommandsVirtualListviewTrEE_.Item(nextItem).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SubCommandsCollection = Risetup.InitializeRisetupData()


        ' Slot 36. No reset here, so Route's initializer sees the value left after the RIS setup
        ' block.
        nextItem = nextItem + 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = "Route"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = "Manipulate network routing tables"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Switch = "Route"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SubCommandsCollection = Route.InitializeRouteData()


        ' Slot 37, a GUI console entry, so it has no child collection.
        nextItem = nextItem + 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = "RRAS"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = "Routing and Remote Access Service Management Console"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Description = "configure and manage the Routing and Remote Access service."
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Switch = "Rrasmgmt.msc"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsGUITool = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).ExecuteOnDBLClick = True


        ' Slot 38, a GUI console entry.
        nextItem = nextItem + 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = "Shared folders"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = "Shared Folders Management Console"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Switch = "Fsmgmt.msc"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsGUITool = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).ExecuteOnDBLClick = True


        ' Slot 39. There is no reset before TraceRoute's initializer.
        nextItem = nextItem + 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = "Trace route"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = "Determine the network path taken to a destination"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Switch = "Tracert"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SubCommandsCollection = TraceRoute.InitializeTraceRouteData()


        nextItem = nextItem + 1
        ' Reset to 1 before WaitFor's initializer for slot 40.
        globalNextSyntaxPosition_ = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = "Wait for"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = "Synchronize Multiple Computers"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Switch = "Waitfor"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SubCommandsCollection = WaitFor.InitializeWaitForData()


        nextItem = nextItem + 1
        ' Reset to 1 in a block that calls no initializer, so the value simply carries into the
        ' NAP block, which sets 1 again. Slot 41.
        globalNextSyntaxPosition_ = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = "WINS"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = "Windows Internet Name Service Management Console"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Switch = "Winsmgmt.msc"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True

        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsGUITool = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).ExecuteOnDBLClick = True


        nextItem = nextItem + 1
        ' Slot 42, the last GUI entry. The reset here is what leaves the value at 1 until the
        ' Terminal / RDP block changes it to 0.
        globalNextSyntaxPosition_ = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = _
            "NAP Client Config"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = _
            "NAP Client Configuration"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Description = _
            "control the access of client computers to network resources " & _
            "based on computer identity and compliance with corporate governance policy"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Switch = "Napclcfg.msc"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).IsGUITool = True
        NetCommandsVirtualListviewTrEE_.Item(nextItem).ExecuteOnDBLClick = True

        nextItem = nextItem + 1
        ' The last three blocks set globalNextSyntaxPosition_ to 0 instead of 1, each time before
        ' its own initializer runs. Slot 43 is the first of these container entries, which have no
        ' Switch and no IsCommandRoot and exist to hold children.
        globalNextSyntaxPosition_ = 0
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = _
            "Terminal / RDP"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = _
            "terminal server and remote desktop commands"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SubCommandsCollection = _
            TerminalServer.InitializeTerminalServerData()

        nextItem = nextItem + 1
        ' Set to 0 again before NFS's initializer for slot 44, so any value TerminalServer's
        ' initializer left behind does not carry over.
        globalNextSyntaxPosition_ = 0
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = _
            "NFS"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = _
            "Network File System commands"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SubCommandsCollection = _
            NFS.InitializeNFSData()

        nextItem = nextItem + 1
        ' The final reset to 0, before TAPI's initializer.
        globalNextSyntaxPosition_ = 0
        ' Slot 45 equals the ReDim bound and Count minus one, so this block fills the last slot.
        ' Another block after it would index past the array unless the bound and Count are raised
        ' first.
        NetCommandsVirtualListviewTrEE_.Item(nextItem).DisplayName = _
            "TAPI"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).FullName = _
            "Telephony Application Programming Interface commands"
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextItem).Index = nextItem
        NetCommandsVirtualListviewTrEE_.Item(nextItem).SubCommandsCollection = _
            TAPI.InitializeTAPIData()

    End Function

End Module
