' Fills the twelve-entry list at slot 3 under slot 4 of the root tree entry chosen by
' parentIndeX_. Each entry gets a label, sometimes a longer name, a switch word and a syntax
' position. An entry that leads further down calls its own initializer right after its fields are
' set. That call passes the same parentIndeX_, so the child writes beneath the same path. Entries
' flagged IsLeaf get no such call. The array must be allocated before any entry is written or any
' child initializer runs, because every later line indexes into it.
Imports Microsoft.Win32
Imports alnerel.Declarations

Module Diagnostics_Ping
    ''' <summary>
    ''' parentIndeX_ selects the root entry in NetCommandsVirtualListviewTrEE_. That entry's
    ''' collection must already reach slot 4, and slot 4's collection must reach slot 3, before this
    ''' runs, because every line indexes through those slots. Each nested initializer called below
    ''' repeats the same lookup with the same index, so all of them land under the same node.
    ''' </summary>
    Public Function InitializeNetshDiagnosticsPingData(ByVal parentIndeX_ As Int32) As MyCommandItemCollection
        ' An upper bound of 11 gives twelve slots, numbered 0 through 11, one for each target set
        ' below. Assigning a new array replaces whatever list this node held before, so calling
        ' the function again rebuilds the list from scratch, children included.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item = New MyCommandItem(11) {}
        ' Count is kept equal to the array length by hand. Adding or removing an entry means
        ' changing both the array bound above and this 12.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Count = 12
        ' This flag is True at this level. The end-of-branch collections built beneath it, such as
        ' the WINS list, set it False.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        ' -1 lies outside the valid range 0 to 11, so the list starts with no entry selected.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ' Each child list uses this label extended by its own entry name; for example, the WINS
        ' list is labelled "Netsh Diagnostics Ping Wins".
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.ParentName = "Netsh Diagnostics Ping"


        ' Host is set up with fewer fields than the others. It assigns no Switch, FullName or
        ' ExecuteOnDBLClick, so those fields keep the values they had when the array was
        ' allocated.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).DisplayName = "Host"
        ' All twelve entries share syntax position 4. The WINS child entries continue at 5 and 6,
        ' so positions step up by one per level down the tree.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).SyntaxPosition = 4
        ' Index always equals the slot number here: 0 for Host up to 11 for WINS. Reordering
        ' entries means renumbering both the slot and its Index.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0).Index = 0
        ' This call comes only after Host's own fields are written. It fills Host's
        ' SubCommandsCollection through the same path, so slot 0 must already exist in the array
        ' allocated above.
        InitializeNetshDiagnosticsPingHostData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(1).DisplayName = "Adapter"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(1).FullName = "Network Adapter"
        ' Switch holds the word this entry supplies, which differs from DisplayName in case and
        ' spacing for several entries. For example, "IE proxy" is displayed while the switch is
        ' "ieproxy", and "Loop back" is displayed while the switch is "loopback".
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(1).Switch = "adapter"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(1).SyntaxPosition = 4
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(1).Index = 1
        ' Every entry from slot 1 through slot 11 sets this flag to 1; only Host leaves it unset.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(1).ExecuteOnDBLClick = 1
        ' Like every child initializer here, this runs after the entry's own fields are set, and
        ' it writes one level deeper under the same slot.
        InitializeNetshDiagnosticsPingAdapterData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(2).DisplayName = "DHCP"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(2).FullName = "Dynamic Host Configuration Protocol"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(2).Switch = "dhcp"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(2).SyntaxPosition = 4
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(2).Index = 2
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(2).ExecuteOnDBLClick = 1
        InitializeNetshDiagnosticsPingDHCPData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(3).DisplayName = "DNS"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(3).FullName = "Domain Name System"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(3).Switch = "dns"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(3).SyntaxPosition = 4
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(3).Index = 3
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(3).ExecuteOnDBLClick = 1
        InitializeNetshDiagnosticsPingDNSData(parentIndeX_)

        ' Gateway and News server are the only entries besides Host that set no FullName, so that
        ' field keeps its allocation-time value for them.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(4).DisplayName = "Gateway"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(4).Switch = "gateway"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(4).SyntaxPosition = 4
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(4).Index = 4
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(4).ExecuteOnDBLClick = 1
        ' Gateway leads to its own child list, so it gets an initializer call and no IsLeaf flag.
        InitializeNetshDiagnosticsPingGatewayData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(5).DisplayName = "IE proxy"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(5).FullName = "Internet Explorer Proxy"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(5).Switch = "ieproxy"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(5).SyntaxPosition = 4
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(5).Index = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(5).ExecuteOnDBLClick = 1
        ' IsLeaf is set to 1 only on the four entries that get no child initializer call: IE
        ' proxy, Loop back, Mail server and News server. Turning one of them into a branch means
        ' clearing this flag and adding a call, as the neighbouring entries do.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(5).IsLeaf = 1

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(6).DisplayName = "IP"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(6).FullName = "Internet Protocol"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(6).Switch = "ip"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(6).SyntaxPosition = 4
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(6).Index = 6
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(6).ExecuteOnDBLClick = 1
        ' IP and IP host are separate entries with separate child initializers, even though their
        ' switches share the "ip" prefix.
        InitializeNetshDiagnosticsPingIPData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(7).DisplayName = "IP host"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(7).FullName = "Internet Protocol Host"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(7).Switch = "iphost"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(7).SyntaxPosition = 4
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(7).Index = 7
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(7).ExecuteOnDBLClick = 1
        InitializeNetshDiagnosticsPingIPHostData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(8).DisplayName = "Loop back"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(8).FullName = "LoopBack Address"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(8).Switch = "loopback"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(8).SyntaxPosition = 4
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(8).Index = 8
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(8).ExecuteOnDBLClick = 1
        ' Loop back is a leaf, so no initializer follows its fields and its SubCommandsCollection
        ' is never filled by this module.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(8).IsLeaf = 1

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(9).DisplayName = "Mail server"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(9).FullName = "Outlook Express Mail Server"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(9).Switch = "mail"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(9).SyntaxPosition = 4
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(9).Index = 9
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(9).ExecuteOnDBLClick = 1
        ' Mail server and News server, which follow it, are both leaves and end without an
        ' initializer call.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(9).IsLeaf = 1

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(10).DisplayName = "News server"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(10).Switch = "news"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(10).SyntaxPosition = 4
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(10).Index = 10
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(10).ExecuteOnDBLClick = 1
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(10).IsLeaf = 1

        ' WINS fills slot 11, the last one the array holds. A thirteenth entry would first need a
        ' larger array bound and a matching Count.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(11).DisplayName = "WINS"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(11).FullName = "Windows Internet Name Service"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(11).Switch = "wins"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(11).SyntaxPosition = 4
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(11).Index = 11
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SubCommandsCollection.Item(11).ExecuteOnDBLClick = 1
        ' The WINS initializer allocates a two-slot list under slot 11 and marks it as end of
        ' branch. It can only run once the twelve-slot array above exists, which is why it comes
        ' last, after the entry's own fields.
        InitializeNetshDiagnosticsPingWinsData(parentIndeX_)
    End Function
End Module
