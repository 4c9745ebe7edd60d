''' <summary>
''' Builds the Netsh RemoteAccess Show menu: 18 entries in a fixed array, all at syntax position 6,
''' each indexed by its slot. Several entries get a child menu built eagerly by calling another
''' initializer during this call, and the rest are runnable on double-click with no child. Before
''' some of those child calls, the shared globalNextSyntaxPosition_ is reset to 6. Child
''' initializers such as the WANPorts one read that global and advance it, so the value each child
''' sees depends on the order of entries here.
''' </summary>
Module RemoteAccess_RemoteAccess_Show
    Public Function InitializeNetshRemoteAccessRemoteAccessShowData() As MyCommandItemCollection
        Dim CommandItemCollection As New MyCommandItemCollection


        Dim C As Integer = 0
        ' Upper bound 17 yields slots 0 to 17; this must match Count = 18 and the 18 blocks below,
        ' from Active Servers at 0 to WAN ports at 17.
        ReDim CommandItemCollection.Item(17)
        CommandItemCollection.Count = 18
        CommandItemCollection.ExtractDataOfSelectedItemOnly = True
        ' -1 falls outside slots 0 to 17, so no entry starts selected.
        CommandItemCollection.CurrentlySelectedItemIndex = -1
        CommandItemCollection.ParentName = "Netsh RemoteAccess Show"


        ' C is both the slot written and the entry's Index; each block ends with C += 1 to
        ' advance.
        CommandItemCollection.Item(C).DisplayName = "Active Servers"
        CommandItemCollection.Item(C).FullName = "Listen for Remote Access Server Advertisements"
        CommandItemCollection.Item(C).Switch = "activeservers"
        CommandItemCollection.Item(C).SyntaxPosition = 6
        CommandItemCollection.Item(C).Index = C
        CommandItemCollection.Item(C).ExecuteOnDBLClick = True
        CommandItemCollection.Item(C).IsLeaf = True
        C += 1

        CommandItemCollection.Item(C).DisplayName = "Auth mode"
        CommandItemCollection.Item(C).FullName = "Authentication Mode"
        CommandItemCollection.Item(C).Switch = "authmode"
        CommandItemCollection.Item(C).SyntaxPosition = 6
        CommandItemCollection.Item(C).Index = C
        CommandItemCollection.Item(C).ExecuteOnDBLClick = True
        CommandItemCollection.Item(C).IsLeaf = True
        C += 1

        CommandItemCollection.Item(C).DisplayName = "Auth type"
        CommandItemCollection.Item(C).FullName = "Authentication Types Currently Enabled"
        CommandItemCollection.Item(C).Switch = "authtype"
        CommandItemCollection.Item(C).SyntaxPosition = 6
        CommandItemCollection.Item(C).Index = C
        CommandItemCollection.Item(C).ExecuteOnDBLClick = True
        CommandItemCollection.Item(C).IsLeaf = True
        C += 1

        ' Resets the shared position to 6 just before the Client child initializer runs, so that
        ' call starts from this menu's position rather than from a value left by an earlier child
        ' call.
        globalNextSyntaxPosition_ = 6
        CommandItemCollection.Item(C).DisplayName = "Client"
        CommandItemCollection.Item(C).FullName = "Clients Connected to this Machine"
        CommandItemCollection.Item(C).Switch = "client"
        CommandItemCollection.Item(C).SyntaxPosition = 6
        CommandItemCollection.Item(C).Index = C
        CommandItemCollection.Item(C).ExecuteOnDBLClick = True
        CommandItemCollection.Item(C).IsLeaf = True
        ' The child menu is built at this point, while the global still holds 6.
        CommandItemCollection.Item(C).SubCommandsCollection = InitializeNetshRemoteAccessRemoteAccessShowClientData()
        C += 1

        globalNextSyntaxPosition_ = 6
        CommandItemCollection.Item(C).DisplayName = "Link"
        CommandItemCollection.Item(C).FullName = "Link Properties PPP will Negotiate"
        CommandItemCollection.Item(C).Switch = "link"
        CommandItemCollection.Item(C).SyntaxPosition = 6
        CommandItemCollection.Item(C).Index = C
        CommandItemCollection.Item(C).ExecuteOnDBLClick = True
        CommandItemCollection.Item(C).IsLeaf = True
        C += 1

        globalNextSyntaxPosition_ = 6
        CommandItemCollection.Item(C).DisplayName = "Multi link"
        CommandItemCollection.Item(C).FullName = "MultiLink Types PPP will Negotiate"
        CommandItemCollection.Item(C).Switch = "multilink"
        CommandItemCollection.Item(C).SyntaxPosition = 6
        CommandItemCollection.Item(C).Index = C
        CommandItemCollection.Item(C).ExecuteOnDBLClick = True
        CommandItemCollection.Item(C).IsLeaf = True
        C += 1

        ' No reset precedes this entry, but nothing since the reset to 6 at Multi link has touched
        ' the global, so the Registered srv child call still sees 6.
        CommandItemCollection.Item(C).DisplayName = "Registered srv"
        CommandItemCollection.Item(C).FullName = "Whether a computer is registered as a RAS Server in the Active Directory"
        CommandItemCollection.Item(C).Switch = "registeredserver"
        CommandItemCollection.Item(C).SyntaxPosition = 6
        CommandItemCollection.Item(C).Index = C
        CommandItemCollection.Item(C).ExecuteOnDBLClick = True
        CommandItemCollection.Item(C).IsLeaf = True
        CommandItemCollection.Item(C).SubCommandsCollection = InitializeNetshRemoteAccessRemoteAccessShowRegisteredServerData()
        C += 1

        ' Tracing and User build their child menus without a reset, so each sees the global as
        ' left by the child call just before it.
        CommandItemCollection.Item(C).DisplayName = "Tracing"
        CommandItemCollection.Item(C).FullName = "Whether Tracing for a Given Component is Enabled"
        CommandItemCollection.Item(C).Switch = "tracing"
        CommandItemCollection.Item(C).SyntaxPosition = 6
        CommandItemCollection.Item(C).Index = C
        CommandItemCollection.Item(C).ExecuteOnDBLClick = True
        CommandItemCollection.Item(C).IsLeaf = True
        CommandItemCollection.Item(C).SubCommandsCollection = InitializeNetshRemoteAccessRemoteAccessShowTracingData()
        C += 1

        CommandItemCollection.Item(C).DisplayName = "User"
        CommandItemCollection.Item(C).FullName = "Remote Access Properties for a User(s)"
        CommandItemCollection.Item(C).Switch = "user"
        CommandItemCollection.Item(C).SyntaxPosition = 6
        CommandItemCollection.Item(C).Index = C
        CommandItemCollection.Item(C).ExecuteOnDBLClick = True
        CommandItemCollection.Item(C).IsLeaf = True
        CommandItemCollection.Item(C).SubCommandsCollection = InitializeNetshRemoteAccessRemoteAccessShowUserData()
        C += 1

        ' Configuraton, Status and Type run on double-click with neither a child menu nor the
        ' IsLeaf flag.
        CommandItemCollection.Item(C).DisplayName = "Configuraton"
        CommandItemCollection.Item(C).FullName = "Configuration State of the Server"
        CommandItemCollection.Item(C).Switch = "conf"
        CommandItemCollection.Item(C).SyntaxPosition = 6
        CommandItemCollection.Item(C).Index = C
        CommandItemCollection.Item(C).ExecuteOnDBLClick = True
        C += 1

        ' Reset to 6 again before the Port status child initializer, for the same reason as at
        ' Client.
        globalNextSyntaxPosition_ = 6
        CommandItemCollection.Item(C).DisplayName = "Port status"
        CommandItemCollection.Item(C).FullName = "Current Status of RAS Ports"
        CommandItemCollection.Item(C).Switch = "portstatus"
        CommandItemCollection.Item(C).SyntaxPosition = 6
        CommandItemCollection.Item(C).Index = C
        CommandItemCollection.Item(C).ExecuteOnDBLClick = True
        CommandItemCollection.Item(C).SubCommandsCollection = InitializeNetshRemoteAccessRemoteAccessShowPortStatusData()
        C += 1

        CommandItemCollection.Item(C).DisplayName = "Status"
        CommandItemCollection.Item(C).FullName = "Status of the Routing and Remote Access Server"
        CommandItemCollection.Item(C).Switch = "status"
        CommandItemCollection.Item(C).SyntaxPosition = 6
        CommandItemCollection.Item(C).Index = C
        CommandItemCollection.Item(C).ExecuteOnDBLClick = True
        C += 1

        CommandItemCollection.Item(C).DisplayName = "Type"
        CommandItemCollection.Item(C).FullName = "Router and RAS Functionalities of the Computer"
        CommandItemCollection.Item(C).Switch = "type"
        CommandItemCollection.Item(C).SyntaxPosition = 6
        CommandItemCollection.Item(C).Index = C
        CommandItemCollection.Item(C).ExecuteOnDBLClick = True
        C += 1
        ' Help sits at slot 13, in the middle of the list rather than at the end; moving it would
        ' change the Index of every entry after it.
        CommandItemCollection.Item(C).DisplayName = "Help"
        CommandItemCollection.Item(C).Switch = "?"
        CommandItemCollection.Item(C).SyntaxPosition = 6
        CommandItemCollection.Item(C).Index = C
        CommandItemCollection.Item(C).ExecuteOnDBLClick = True
        C += 1

        ' The IKEv2 and SSTP-SSL entries run on double-click and build no child menu here.
        CommandItemCollection.Item(C).DisplayName = "IKEv2 connection"
        CommandItemCollection.Item(C).FullName = ""
        CommandItemCollection.Item(C).Switch = "ikev2connection"
        CommandItemCollection.Item(C).SyntaxPosition = 6
        CommandItemCollection.Item(C).Index = C
        CommandItemCollection.Item(C).ExecuteOnDBLClick = True
        C += 1

        CommandItemCollection.Item(C).DisplayName = "IKEv2 SA expiry"
        CommandItemCollection.Item(C).FullName = ""
        CommandItemCollection.Item(C).Switch = "ikev2saexpiry"
        CommandItemCollection.Item(C).SyntaxPosition = 6
        CommandItemCollection.Item(C).Index = C
        CommandItemCollection.Item(C).ExecuteOnDBLClick = True
        C += 1

        CommandItemCollection.Item(C).DisplayName = "SSTP-SSL cert"
        CommandItemCollection.Item(C).FullName = "SSTP-SSL certificate"
        CommandItemCollection.Item(C).Switch = "sstp-ssl-cert"
        CommandItemCollection.Item(C).SyntaxPosition = 6
        CommandItemCollection.Item(C).Index = C
        CommandItemCollection.Item(C).ExecuteOnDBLClick = True
        C += 1

        ' Worked case: the global is 6 here; the WANPorts initializer below raises it to 7, gives
        ' device name position 8 and Help position 9, and leaves the global at 7 after it returns.
        globalNextSyntaxPosition_ = 6
        CommandItemCollection.Item(C).DisplayName = "WAN ports"
        CommandItemCollection.Item(C).FullName = ""
        CommandItemCollection.Item(C).Switch = "wanports"
        CommandItemCollection.Item(C).SyntaxPosition = 6
        CommandItemCollection.Item(C).Index = C
        CommandItemCollection.Item(C).ExecuteOnDBLClick = True
        ' WAN ports fills slot 17, the last, so no C += 1 follows before the return.
        CommandItemCollection.Item(C).SubCommandsCollection = RemoteAccess_Show_WANPorts.InitializeNetshRemoteAccessRemoteAccessShowWANPortsData()
        Return CommandItemCollection
    End Function

End Module
