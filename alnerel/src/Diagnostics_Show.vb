''' <summary>
''' Builds the "Netsh Diagnostics Show" level of the shared command tree, held in entry 4 of the
''' Diagnostics collection, which itself sits in slot 4 under the item at parentIndeX_. It allocates
''' sixteen entries, sets the collection's selection state, and fills entries 0 to 15 in slot order.
''' Each entry gets a display name, sometimes a full name, a switch, syntax position 4, its index
''' and the double-click flag. Right after each entry is filled, the method calls that entry's own
''' module initializer with the same parentIndeX_. It depends on Diagnostics having already
''' allocated its six-entry array, which Diagnostics does before calling it.
''' </summary>
Module Diagnostics_Show
    ''' <summary>
    ''' Works only by writing into NetCommandsVirtualListviewTrEE_: parentIndeX_ picks the top item,
    ''' and the rest of the path, Item(4) and then Item(4), is fixed. A parentIndeX_ outside that
    ''' collection, or a Diagnostics array not yet allocated, makes the first write fail.
    ''' </summary>
    Public Function InitializeNetshDiagnosticsShowData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        'INITIALIZE DIAGNOSTICS COLLECTION.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item = New MyCommandItem(15) {}
        ' New MyCommandItem(15) {} gives indices 0 through 15, so Count is 16, and the two must
        ' change together when an entry is added or removed.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Count = 16
        ' Uses the same flag value as the Diagnostics level above.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        ' -1 matches none of the indices 0 to 15, so nothing starts selected.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ' ParentName labels this level; the Diagnostics level above uses "Netsh Diagnostics".
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.ParentName = "Netsh Diagnostics Show"

        ' Adapter gets both a short DisplayName and a longer FullName. All, Computer, Mail server,
        ' Modems, News server and Test set no FullName.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).DisplayName = "Adapter"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).FullName = "Network Adapter"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).Switch = "adapter"
        ' Every entry here uses SyntaxPosition 4, one above the 3 given to Show itself in
        ' Diagnostics.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SyntaxPosition = 4
        ' Index equals the array slot, here 0, so keep the two equal if entries are moved.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).Index = 0
        ' Every entry in this collection runs on double-click and also has its own initializer.
        ' None is flagged IsLeaf, unlike Dump and GUI one level up.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).ExecuteOnDBLClick = True
        ' Called after the Adapter fields are written; it receives only parentIndeX_, not the
        ' entry or its index.
        Diagnostics_Show_Adapter.InitializeNetshDiagnosticsShowAdapterData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).DisplayName = "All"
        ' The switch is the lowercase keyword "all", while the DisplayName "All" is what the list
        ' shows.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).Switch = "all"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SyntaxPosition = 4
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).Index = 1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).ExecuteOnDBLClick = True
        ' Each initializer call follows its entry's own assignments, so entries are finished one
        ' by one in slot order 0 to 15.
        Diagnostics_Show_All.InitializeNetshDiagnosticsShowAllData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).DisplayName = "Client"
        ' The FullName is the plural "Network Clients", while the DisplayName and switch use the
        ' singular.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).FullName = "Network Clients"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).Switch = "client"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SyntaxPosition = 4
        ' Client sits at slot 2, so its Index is 2.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).Index = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).ExecuteOnDBLClick = True
        Diagnostics_Show_Client.InitializeNetshDiagnosticsShowClientData(parentIndeX_)

        ' Computer carries no FullName, so only DisplayName and Switch describe it.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).DisplayName = "Computer"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).Switch = "computer"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SyntaxPosition = 4
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).Index = 3
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).ExecuteOnDBLClick = True
        ' Like each call here, this passes the same parentIndeX_ the method received.
        Diagnostics_Show_Computer.InitializeNetshDiagnosticsShowComputerData(parentIndeX_)

        ' The DisplayName "DHCP servers" and the switch "dhcp" differ, so the switch, not the
        ' label, is the keyword.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).DisplayName = "DHCP servers"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).FullName = "Dynamic Host Configuration Protocol Servers"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).Switch = "dhcp"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SyntaxPosition = 4
        ' DHCP sits at slot 4 of 0 to 15, the fifth of sixteen entries.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).Index = 4
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).ExecuteOnDBLClick = True
        Diagnostics_Show_DHCP.InitializeNetshDiagnosticsShowDHCPData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).DisplayName = "DNS servers"
        ' FullName spells out the abbreviation shown in DisplayName, as it also does for DHCP,
        ' WINS and IE proxy.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).FullName = "Domain Name System Servers"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).Switch = "dns"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).SyntaxPosition = 4
        ' Index 5 places DNS directly after DHCP, following the order the entries are written.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).Index = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).ExecuteOnDBLClick = True
        Diagnostics_Show_DNS.InitializeNetshDiagnosticsShowDNSData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).DisplayName = "Gateway servers"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).FullName = "Default Gateway Servers"
        ' The switch "gateway" is singular, while the DisplayName reads "Gateway servers".
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).Switch = "gateway"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SyntaxPosition = 4
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).Index = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).ExecuteOnDBLClick = True
        Diagnostics_Show_Gateway.InitializeNetshDiagnosticsShowGatewayData(parentIndeX_)

        ' DisplayName "IE proxy" maps to the joined switch "ieproxy", with no space.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(7).DisplayName = "IE proxy"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(7).FullName = "Internet Explorer Proxy"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(7).Switch = "ieproxy"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(7).SyntaxPosition = 4
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(7).Index = 7
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(7).ExecuteOnDBLClick = True
        ' The IE proxy initializer follows the same call-after-fill order as the others.
        Diagnostics_Show_IEProxy.InitializeNetshDiagnosticsShowIEProxyData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(8).DisplayName = "IP addresses"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(8).FullName = "Internet Protocol Addresses for Adapters"
        ' The switch is just "ip", though the FullName says the entry covers addresses for
        ' adapters.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(8).Switch = "ip"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(8).SyntaxPosition = 4
        ' IP sits at slot 8, the ninth of sixteen entries.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(8).Index = 8
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(8).ExecuteOnDBLClick = True
        Diagnostics_Show_IP.InitializeNetshDiagnosticsShowIPData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(9).DisplayName = "Mail server"
        ' Mail server is the first of three adjacent entries, 9 to 11, with no FullName.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(9).Switch = "mail"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(9).SyntaxPosition = 4
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(9).Index = 9
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(9).ExecuteOnDBLClick = True
        Diagnostics_Show_Mail.InitializeNetshDiagnosticsShowMailData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(10).DisplayName = "Modems"
        ' The singular switch "modem" stands for the plural DisplayName "Modems".
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(10).Switch = "modem"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(10).SyntaxPosition = 4
        ' Modems takes slot 10, and its Index repeats that value.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(10).Index = 10
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(10).ExecuteOnDBLClick = True
        Diagnostics_Show_Modem.InitializeNetshDiagnosticsShowModemData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(11).DisplayName = "News server"
        ' News server, at slot 11, mirrors Mail server: a singular switch and no FullName.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(11).Switch = "news"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(11).SyntaxPosition = 4
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(11).Index = 11
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(11).ExecuteOnDBLClick = True
        Diagnostics_Show_News.InitializeNetshDiagnosticsShowNewsData(parentIndeX_)

        ' OS is a short DisplayName expanded by FullName to "Operating System Information".
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(12).DisplayName = "OS"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(12).FullName = "Operating System Information"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(12).Switch = "os"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(12).SyntaxPosition = 4
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(12).Index = 12
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(12).ExecuteOnDBLClick = True
        ' This call fills the OS entry's level after its fields are set.
        Diagnostics_Show_OS.InitializeNetshDiagnosticsShowOSData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(13).DisplayName = "Test"
        ' Test, at slot 13, has matching DisplayName and switch apart from case.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(13).Switch = "test"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(13).SyntaxPosition = 4
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(13).Index = 13
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(13).ExecuteOnDBLClick = True
        Diagnostics_Show_Test.InitializeNetshDiagnosticsShowTestData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(14).DisplayName = "Version"
        ' Version's FullName mentions both Windows and WMI, while its switch is just "version".
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(14).FullName = "Windows and WMI Version"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(14).Switch = "version"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(14).SyntaxPosition = 4
        ' Version sits at slot 14, the second-to-last entry.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(14).Index = 14
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(14).ExecuteOnDBLClick = True
        Diagnostics_Show_Version.InitializeNetshDiagnosticsShowVersionData(parentIndeX_)

        ' WINS servers is the last entry, slot 15, the highest index the array of sixteen allows.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(15).DisplayName = "WINS servers"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(15).FullName = "Windows Internet Name Service Servers"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(15).Switch = "wins"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(15).SyntaxPosition = 4
        ' Index 15 equals Count minus one, so any later entry would need both the array and Count
        ' enlarged.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(15).Index = 15
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection.Item(15).ExecuteOnDBLClick = True
        ' This is the final initializer call; the method then returns without setting a value of
        ' its own.
        Diagnostics_Show_WINS.InitializeNetshDiagnosticsShowWINSData(parentIndeX_)

    End Function

End Module
