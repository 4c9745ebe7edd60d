Module Netcommands_Declaration
    ''' <summary>
    ''' Shared, module-level catalogue that every part of the program reads. It is filled only by
    ''' InitializeNetCommandsListvieTreE_Items below.
    ''' </summary>
    Public NetCommandsVirtualListviewTrEE_ As MyCommandItemCollection
    ''' <summary>
    ''' Fills the module-level NetCommandsVirtualListviewTrEE_ in place with the 46 top-level
    ''' networking entries, in the order of the blocks below. Each block follows the same pattern:
    ''' move the counter forward, then set the fields on that slot. Some blocks also hand off to a
    ''' tool's own builder for its sub-commands.
    ''' </summary>
    Function InitializeNetCommandsListvieTreE_Items() As MyCommandItemCollection
        ' Starts at -1 because every block increments before writing. That way the first entry
        ' (ARP) lands in slot 0, and the last (TAPI) leaves the counter at 45, the array's upper
        ' bound.
        Dim nextSyntaxPositon As Integer = -1
        Dim currentCommand As New MyCommandItem

        'Net commands.
        ReDim NetCommandsVirtualListviewTrEE_.Item(45)
        ' The ReDim above sets an upper bound of 45, which in Visual Basic gives 46 slots numbered
        ' 0 to 45. Count must equal that slot count. There are exactly 46 entry blocks below, one
        ' per slot. Adding or removing a block means changing both the ReDim bound and this Count
        ' together, or the last block writes past the end of the array. Because the ReDim has no
        ' Preserve, any items from an earlier run are discarded, so every call rebuilds the whole
        ' list from nothing.
        NetCommandsVirtualListviewTrEE_.Count = 46
        ' Set once for the whole collection, before any item is filled.
        NetCommandsVirtualListviewTrEE_.ExtractDataOfSelectedItemOnly = True
        ' -1 means no entry is selected yet. 0 cannot serve that role because it is a real slot,
        ' the ARP entry.
        NetCommandsVirtualListviewTrEE_.CurrentlySelectedItemIndex = -1


        nextSyntaxPositon = nextSyntaxPositon + 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = "ARP"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = "Address Resolution Protocol Tool"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Description = _
                                    "Display and modify the IP - to - Physical address " & _
                                    "translation tables used by address resolution protocol (ARP)."
        ' SyntaxPosition is 1 for every top-level entry in this list, including the last three
        ' group-style entries.
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Switch = "Arp"
        ' Index always repeats the slot the block was written into, so each item knows its own
        ' position in the array. Reordering blocks renumbers the items without further edits.
        ' netshParentIndeX_ is the one stored copy of such a position.
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon

        ' IsCommandRoot is set on every entry that carries a Switch. Only the last three entries
        ' leave it unset.
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True
        ' Each tool's sub-commands come from that tool's own Initialize function, called in list
        ' order. Any shared state those builders read, such as globalNextSyntaxPosition_, is seen
        ' in this same order.
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SubCommandsCollection = ARP.InitializeARPData()


        nextSyntaxPositon = nextSyntaxPositon + 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = "Browser stats"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = "Browser Statistics Utility"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Description = "manage computer browser service"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Switch = "Browstat"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True

        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SubCommandsCollection = BrowStat.InitializeBrowStatData()


        nextSyntaxPositon = nextSyntaxPositon + 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = "DC diagnostic"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = "Domain Controller Diagnostic Tool"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Description = "Analyze the state of domain " & _
                                    "controllers in a forest or enterprise and " & _
                                    "report any problems to assist in troubleshooting"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Switch = "Dcdiag"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True

        ' IsProCommand marks the advanced tools. In this list those are Dcdiag, Dnscmd, Dnslint,
        ' Netdom, Pathping and Repadmin.
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsProCommand = True

        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SubCommandsCollection = DCDiagnostics.InitializeDCDiagnosticsData()


        nextSyntaxPositon = nextSyntaxPositon + 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = "DHCP"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = "Dynamic Host Configuration " & _
                                            "Protocol Management Console"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Description = "configure and manage the " & _
                                    "Dynamic Host Configuration " & _
                                    "Protocol (DHCP) service"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Switch = "dhcpmgmt.msc"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True

        ' Console entries (.msc and .cpl) set IsGUITool and ExecuteOnDBLClick together and get no
        ' SubCommandsCollection. The Switch text alone is what launches them.
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsGUITool = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).ExecuteOnDBLClick = True


        nextSyntaxPositon = nextSyntaxPositon + 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = "Net Policy Srv"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = "Network Policy Server"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Description = "Configure and manage Network " & _
                                    "Policy Server settings. create and enforce" & _
                                    " organization-wide network access policies " & _
                                    "for client health, connection request " & _
                                    "authentication and connection request authorization"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Switch = "nps.msc"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True

        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsGUITool = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).ExecuteOnDBLClick = True


        nextSyntaxPositon = nextSyntaxPositon + 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = "DHCP locator"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = "DHCP Server Locator Utility"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Description = "locate or find DHCP Servers "
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Switch = "Dhcploc"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SubCommandsCollection = DHCPLocator.InitializeDHCPLocatorData()


        nextSyntaxPositon = nextSyntaxPositon + 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = "DNS"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = "Domanin Name System Management"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Description = _
                                "Manage the Domain Name System (DNS) service, " & _
                                "which translates DNS computer names to IP addresses."
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        ' Switch holds the full launch text, arguments included. Here it is the console file
        ' followed by "/s", so the value cannot be treated as a bare file name.
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Switch = "dnsmgmt.msc /s"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsGUITool = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).ExecuteOnDBLClick = True


        nextSyntaxPositon = nextSyntaxPositon + 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = "DNS command"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = "Domain Name System Server Troubleshooting Tool"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Switch = "Dnscmd"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True

        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsProCommand = True

        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SubCommandsCollection = DNSCMD.InitializeDNSCMDData()


        nextSyntaxPositon = nextSyntaxPositon + 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = "DNS lint"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = "Verify domain name registration and DNS records"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Switch = "Dnslint"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsProCommand = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SubCommandsCollection = DNSLint.InitializeDNSLintData()


        nextSyntaxPositon = nextSyntaxPositon + 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = "Get MAC"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = "Get Media Access Control Address"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Switch = "Getmac"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        ' ExecuteOnDBLClick does not depend on IsGUITool. Command-line entries such as this one,
        ' Iasparse, Ipconfig, Nbtstat, Netcap, Netdiag, Netstat, NS lookup and Risetup set it
        ' without being marked as GUI tools.
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SubCommandsCollection = GetMAC.InitializeGetMACData()


        nextSyntaxPositon = nextSyntaxPositon + 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = "IAS"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = "Internet Authentication Service Management Console"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Switch = "Ias.msc"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsGUITool = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).ExecuteOnDBLClick = True


        nextSyntaxPositon = nextSyntaxPositon + 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = "IAS parse"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = "Internet Authentication Service Parse Tool"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Switch = "Iasparse"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SubCommandsCollection = IASParse.InitializeIASParseData()


        nextSyntaxPositon = nextSyntaxPositon + 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = "Wireless"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = "Infrared and Wireless Link Configuration"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        ' Also a Switch with an argument: Control.exe opens the irprops.cpl control panel item
        ' named after it.
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Switch = "Control.exe irprops.cpl"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsGUITool = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).ExecuteOnDBLClick = True


        nextSyntaxPositon = nextSyntaxPositon + 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = "IP config"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = "Internet Protocol Configuration Utility"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Description = "Display all current TCP/IP network configuration values " & _
                                    "and refresh Dynamic Host Configuration Protocol (DHCP) and " & _
                                    "Domain Name System (DNS) settings"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Switch = "Ipconfig"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SubCommandsCollection = _
            IPConfig.InitializeIPConfigData()


        nextSyntaxPositon = nextSyntaxPositon + 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = "IPX route"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = "NWLink IPX Routing and Source Routing Control Program"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Description = "Display and modify information about " & _
                                    "the routing tables used by the IPX protocol"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Switch = "Ipxroute"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SubCommandsCollection = IPXRoute.InitializeIPXRouteData()

        ' A block with no SubCommandsCollection and no IsGUITool would have nothing to show
        ' beneath it. Every command-line entry here either gets a builder call or, like the
        ' consoles, is launched directly.
        nextSyntaxPositon = nextSyntaxPositon + 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = "Mac file"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = "File Server for Macintosh Manager"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Switch = "Macfile"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SubCommandsCollection = MacFile.InitializeMacFileData()

        nextSyntaxPositon = nextSyntaxPositon + 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = "MR info"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = "Multicast Router Information Command"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Switch = "Mrinfo"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SubCommandsCollection = MrInfo.InitializeMrInfoData()


        nextSyntaxPositon = nextSyntaxPositon + 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = "NBT statistics"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = "Netbios over TCP/IP Statistics"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Description = "Display protocol statistics and " & _
                                    "current TCP/IP connections using NBT " & _
                                    "(NetBIOS over TCP/IP)."
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Switch = "Nbtstat"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SubCommandsCollection = NBTStatistics.InitializeNBTStatisticsData()


        nextSyntaxPositon = nextSyntaxPositon + 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = "Net"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Switch = "Net"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SubCommandsCollection = Net.InitializeNetData()


        nextSyntaxPositon = nextSyntaxPositon + 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = "Net capture"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = "Network Monitor Capture Utility"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Description = "capture data frames transferred over the network"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Switch = "Netcap"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).ExecuteOnDBLClick = True

        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SubCommandsCollection = NetCapture.InitializeNetCaptureData()


        nextSyntaxPositon = nextSyntaxPositon + 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = _
            "Net Connectns"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = _
            "manage Network Connections"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Switch = "Ncpa.cpl"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsGUITool = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).ExecuteOnDBLClick = True


        nextSyntaxPositon = nextSyntaxPositon + 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = "Net diagnostics"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = "Network Connectivity Tester"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Description = "isolate networking and connectivity problems"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Switch = "Netdiag"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SubCommandsCollection = NetDiagnostics.InitializeNetDiagnosticsData()


        nextSyntaxPositon = nextSyntaxPositon + 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = "NetDom"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = "Windows Domain Manager"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Switch = "Netdom"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True

        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsProCommand = True

        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SubCommandsCollection = NetDom.InitializeNetDomData()


        nextSyntaxPositon = nextSyntaxPositon + 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = "NL test"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = "NetLogon Test"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Switch = "Nltest"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True

        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SubCommandsCollection = NLTest.InitializeNLTestData()

        'Netsh.
        nextSyntaxPositon = nextSyntaxPositon + 1
        ' Netsh sets IsCommandRoot before Index, unlike the other blocks. The order of the field
        ' assignments does not matter within a block, only that the counter moves first.
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = "Netsh"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = "Network Shell Commands"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Switch = "Netsh"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        ' Netsh is the only top-level entry that gets no SubCommandsCollection assignment in this
        ' function. Instead, its own array position is saved in netshParentIndeX_ and passed to
        ' InitializeNetshData. Both values come from the same counter as Index on the line above.
        ' If Netsh moves within the list, the saved index moves with it, but only while these two
        ' lines stay inside the Netsh block.
        netshParentIndeX_ = nextSyntaxPositon
        Netsh_Declarations.InitializeNetshData(nextSyntaxPositon)

        nextSyntaxPositon = nextSyntaxPositon + 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = "Net statistics"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = "TCP/IP Network Connection Statistics"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Switch = "Netstat"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SubCommandsCollection = _
            NetStatistics.InitializeNetStatsData()

        nextSyntaxPositon = nextSyntaxPositon + 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = "Network monitor"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Switch = "netmon.exe"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsGUITool = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).ExecuteOnDBLClick = True


        nextSyntaxPositon = nextSyntaxPositon + 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = "NLB manager"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = "Network Load Balancing Manager"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Switch = "Nlbmgr.exe"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon

        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsGUITool = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).ExecuteOnDBLClick = True


        nextSyntaxPositon = nextSyntaxPositon + 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = "NS lookup"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = "Domain Name System Lookup Utility"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1

        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SubCommandsCollection = _
            NSLookup.InitializeNSLookupData()


        nextSyntaxPositon = nextSyntaxPositon + 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = "Path ping"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = _
                                "view information about network latency " & _
                                "and network loss at intermediate hops " & _
                                "between a source and destination"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Switch = "Pathping"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsProCommand = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SubCommandsCollection = PathPing.InitializePathPingData()


        nextSyntaxPositon = nextSyntaxPositon + 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = "Ping"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = "Verify IP-level connectivity to another TCP/IP computer"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Switch = "Ping"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SubCommandsCollection = Ping.InitializePingData()


        nextSyntaxPositon = nextSyntaxPositon + 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = "POP3"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = "Post office protocol version 3 Service Management Console"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Switch = "P3server.msc"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsGUITool = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).ExecuteOnDBLClick = True


        nextSyntaxPositon = nextSyntaxPositon + 1
        ' globalNextSyntaxPosition_ is shared module state, not part of this item. It is set here,
        ' after the increment and before InitializePortQueryData runs below. That builder
        ' therefore starts from 1 and not from whatever value an earlier builder left. Keep this
        ' assignment ahead of the Initialize call.
        globalNextSyntaxPosition_ = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = "Port query"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = _
                                "query status of TCP and UDP ports"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Switch = "Portqry"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SubCommandsCollection = _
            PortQuery.InitializePortQueryData()


        nextSyntaxPositon = nextSyntaxPositon + 1
        ' Same reset as for Port query, placed before InitializeRasDialData so that builder also
        ' starts from 1.
        globalNextSyntaxPosition_ = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = "Ras dial"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = "Remote Access Service Dialing automation"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Switch = "Rasdial"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SubCommandsCollection = RasDial.InitializeRasDialData()


        nextSyntaxPositon = nextSyntaxPositon + 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = "Rep admin"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = "active directory Replication Diagnostics Tool"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Switch = "Repadmin"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon

        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsProCommand = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SubCommandsCollection = RepAdmin.InitializeRepAdminData()


        nextSyntaxPositon = nextSyntaxPositon + 1
        ' Reset to 1 before InitializeRisetupData runs below. The Rep admin block just above does
        ' not reset the value, so its builder sees whatever was left before it.
        globalNextSyntaxPosition_ = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = "RIS setup"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = "Remote Installation Services Setup"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Switch = "Risetup"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SubCommandsCollection = Risetup.InitializeRisetupData()


        nextSyntaxPositon = nextSyntaxPositon + 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = "Route"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = "Manipulate network routing tables"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Switch = "Route"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SubCommandsCollection = Route.InitializeRouteData()


        nextSyntaxPositon = nextSyntaxPositon + 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = "RRAS"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = "Routing and Remote Access Service Management Console"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Description = "configure and manage the Routing and Remote Access service."
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Switch = "Rrasmgmt.msc"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsGUITool = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).ExecuteOnDBLClick = True


        nextSyntaxPositon = nextSyntaxPositon + 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = "Shared folders"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = "Shared Folders Management Console"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Switch = "Fsmgmt.msc"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsGUITool = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).ExecuteOnDBLClick = True


        nextSyntaxPositon = nextSyntaxPositon + 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = "Trace route"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = "Determine the network path taken to a destination"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Switch = "Tracert"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SubCommandsCollection = TraceRoute.InitializeTraceRouteData()


        nextSyntaxPositon = nextSyntaxPositon + 1
        ' Reset to 1 before InitializeWaitForData runs below. This follows the same pattern as
        ' Port query and Ras dial.
        globalNextSyntaxPosition_ = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = "Wait for"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = "Synchronize Multiple Computers"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Switch = "Waitfor"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SubCommandsCollection = WaitFor.InitializeWaitForData()


        nextSyntaxPositon = nextSyntaxPositon + 1
        globalNextSyntaxPosition_ = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = "WINS"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = "Windows Internet Name Service Management Console"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Switch = "Winsmgmt.msc"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True

        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsGUITool = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).ExecuteOnDBLClick = True


        nextSyntaxPositon = nextSyntaxPositon + 1
        globalNextSyntaxPosition_ = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = _
            "NAP Client Config"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = _
            "NAP Client Configuration"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Description = _
            "control the access of client computers to network resources " & _
            "based on computer identity and compliance with corporate governance policy"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Switch = "Napclcfg.msc"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsCommandRoot = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).IsGUITool = True
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).ExecuteOnDBLClick = True

        nextSyntaxPositon = nextSyntaxPositon + 1
        ' The shared position is set to 0 here, not 1, before the builders of the last three
        ' entries run (Terminal / RDP, NFS and TAPI). Each of the three repeats the assignment
        ' before its own builder.
        globalNextSyntaxPosition_ = 0
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = _
            "Terminal / RDP"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = _
            "terminal server and remote desktop commands"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        ' The last three entries set no Switch and leave IsCommandRoot unset. They carry only
        ' names, a SyntaxPosition, an Index and a sub-command collection. Unlike every entry
        ' above, they have no launch text of their own.
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SubCommandsCollection = _
            TerminalServer.InitializeTerminalServerData()

        nextSyntaxPositon = nextSyntaxPositon + 1
        globalNextSyntaxPosition_ = 0
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = _
            "NFS"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = _
            "Network File System commands"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SubCommandsCollection = _
            NFS.InitializeNFSData()

        nextSyntaxPositon = nextSyntaxPositon + 1
        globalNextSyntaxPosition_ = 0
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).DisplayName = _
            "TAPI"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).FullName = _
            "Telephony Application Programming Interface commands"
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SyntaxPosition = 1
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).Index = nextSyntaxPositon
        NetCommandsVirtualListviewTrEE_.Item(nextSyntaxPositon).SubCommandsCollection = _
            TAPI.InitializeTAPIData()

    End Function

End Module
