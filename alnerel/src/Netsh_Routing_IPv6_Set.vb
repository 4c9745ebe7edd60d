Option Strict Off
Option Explicit On
Module Netsh_Routing_IPv6_Set
	
    ''' <summary>
    ''' Menu level for "netsh routing ipv6 set". Only the selected subcommand's data is extracted,
    ''' so the user picks one entry here.
    ''' </summary>
    Function InitializeNetshRoutingIPv6SetData() As MyCommandItemCollection
        Dim NetshRoutingIPv6SetData As MyCommandItemCollection
        Dim Cntr As New Integer
        Dim NextSyntaxPosition As Integer

        NetshRoutingIPv6SetData.ExtractDataOfSelectedItemOnly = True
        NetshRoutingIPv6SetData.CurrentlySelectedItemIndex = -1
        Cntr = -1

        ' These extra lines below are required only if you arrange the text boxes
        ' into GroupBox controls by selective addition of their colors
        ' using the command: globalItemGroup_X_BackgroundColoR_ = "ColorString"
        ' Otherwise it is completely optional. If you put all controls into just one
        ' group you won't need these extra lines and the globalNextSyntaxPosition_
        ' incrementing by 1 in the begining of the function below as well.

        globalNextSyntaxPosition_ += 1
        ' Every entry at this level takes this one position. Filter, Help and Persistent route all
        ' sit at the same place in the syntax.
        NextSyntaxPosition = globalNextSyntaxPosition_

        Cntr += 1
        ' The global is reset before each entry because a child initializer advances it. Without
        ' the reset, the next sibling's fields would be numbered one step later.
        globalNextSyntaxPosition_ = NextSyntaxPosition


        ' Register all available subcommands that can follow "netsh routing ipv6 set"
        ReDim Preserve NetshRoutingIPv6SetData.Item(Cntr)
        NetshRoutingIPv6SetData.Item(Cntr).DisplayName = "Filter"
        NetshRoutingIPv6SetData.Item(Cntr).FullName = "IPv6 packet filter"
        NetshRoutingIPv6SetData.Item(Cntr).SyntaxPosition = NextSyntaxPosition
        NetshRoutingIPv6SetData.Item(Cntr).Switch = "filter"
        NetshRoutingIPv6SetData.Item(Cntr).Index = Cntr
        NetshRoutingIPv6SetData.Item(Cntr).SubCommandsCollection = InitializeNetshRoutingIPv6SetFilterData()

        Cntr += 1
        ' The filter initializer has just advanced the global, so it is restored here. That keeps
        ' the persistentroute branch aligned with the filter branch.
        globalNextSyntaxPosition_ = NextSyntaxPosition

        ReDim Preserve NetshRoutingIPv6SetData.Item(Cntr)
        NetshRoutingIPv6SetData.Item(Cntr).DisplayName = "Help"
        NetshRoutingIPv6SetData.Item(Cntr).SyntaxPosition = NextSyntaxPosition
        NetshRoutingIPv6SetData.Item(Cntr).Switch = "?"
        NetshRoutingIPv6SetData.Item(Cntr).Index = Cntr
        NetshRoutingIPv6SetData.Item(Cntr).ExecuteOnDBLClick = True

        Cntr += 1
        globalNextSyntaxPosition_ = NextSyntaxPosition

        ReDim Preserve NetshRoutingIPv6SetData.Item(Cntr)
        NetshRoutingIPv6SetData.Item(Cntr).DisplayName = "Persistent route"
        NetshRoutingIPv6SetData.Item(Cntr).FullName = "persistent static route"
        NetshRoutingIPv6SetData.Item(Cntr).SyntaxPosition = NextSyntaxPosition
        NetshRoutingIPv6SetData.Item(Cntr).Switch = "persistentroute"
        NetshRoutingIPv6SetData.Item(Cntr).Index = Cntr
        NetshRoutingIPv6SetData.Item(Cntr).SubCommandsCollection = InitializeNetshRoutingIPv6SetPersistentRouteData()


        ' Three entries, indexes 0 to 2, so Count is 3.
        NetshRoutingIPv6SetData.Count = Cntr + 1
        InitializeNetshRoutingIPv6SetData = NetshRoutingIPv6SetData
    End Function
End Module
