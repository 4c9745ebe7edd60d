Option Strict Off
Option Explicit On
Module Routing_IPv6_Show
	
    ''' <summary>
    ''' Menu level for "netsh routing ipv6 show". The user picks one entry, and only that entry's
    ''' data is extracted.
    ''' </summary>
    Function InitializeNetshRoutingIPv6ShowData() As MyCommandItemCollection
        Dim NetshRoutingIPv6ShowData As MyCommandItemCollection
        Dim Cntr As New Integer
        Dim NextSyntaxPosition As Integer

        NetshRoutingIPv6ShowData.ExtractDataOfSelectedItemOnly = True
        NetshRoutingIPv6ShowData.CurrentlySelectedItemIndex = -1
        Cntr = -1

        ' These extra lines below are required only if you arrange the text boxes
        ' into GroupBox controls by selective addition of their colors
        ' using the command: globalItemGroup_X_BackgroundColoR_ = "ColorString"
        ' Otherwise it is completely optional. If you put all controls into just one
        ' group you won't need these extra lines and the globalNextSyntaxPosition_
        ' incrementing by 1 in the begining of the function below as well.

        globalNextSyntaxPosition_ += 1
        ' All entries at this level share this position.
        NextSyntaxPosition = globalNextSyntaxPosition_

        Cntr += 1
        ' The global is reset before each entry so that each child initializer starts from this
        ' level's position.
        globalNextSyntaxPosition_ = NextSyntaxPosition

        ' Register all available subcommands that can follow "netsh routing ipv6 show"
        ReDim Preserve NetshRoutingIPv6ShowData.Item(Cntr)
        NetshRoutingIPv6ShowData.Item(Cntr).DisplayName = "Filter"
        NetshRoutingIPv6ShowData.Item(Cntr).FullName = "IPv6 packet filters"
        NetshRoutingIPv6ShowData.Item(Cntr).SyntaxPosition = NextSyntaxPosition
        NetshRoutingIPv6ShowData.Item(Cntr).Switch = "filter"
        NetshRoutingIPv6ShowData.Item(Cntr).Index = Cntr
        NetshRoutingIPv6ShowData.Item(Cntr).SubCommandsCollection = InitializeNetshRoutingIPv6ShowFilterData()

        Cntr += 1
        ' The filter initializer advanced the global, so it is restored here before the next
        ' sibling.
        globalNextSyntaxPosition_ = NextSyntaxPosition

        ReDim Preserve NetshRoutingIPv6ShowData.Item(Cntr)
        NetshRoutingIPv6ShowData.Item(Cntr).DisplayName = "Help"
        NetshRoutingIPv6ShowData.Item(Cntr).SyntaxPosition = NextSyntaxPosition
        NetshRoutingIPv6ShowData.Item(Cntr).Switch = "?"
        NetshRoutingIPv6ShowData.Item(Cntr).Index = Cntr
        NetshRoutingIPv6ShowData.Item(Cntr).ExecuteOnDBLClick = True

        Cntr += 1
        globalNextSyntaxPosition_ = NextSyntaxPosition

        ReDim Preserve NetshRoutingIPv6ShowData.Item(Cntr)
        NetshRoutingIPv6ShowData.Item(Cntr).DisplayName = "Persistent route"
        NetshRoutingIPv6ShowData.Item(Cntr).FullName = "persistent static route"
        NetshRoutingIPv6ShowData.Item(Cntr).SyntaxPosition = NextSyntaxPosition
        NetshRoutingIPv6ShowData.Item(Cntr).Switch = "persistentroute"
        NetshRoutingIPv6ShowData.Item(Cntr).Index = Cntr
        ' Unlike the matching entry in the set menu, this one sets ExecuteOnDBLClick as well as a
        ' subcommand list.
        NetshRoutingIPv6ShowData.Item(Cntr).ExecuteOnDBLClick = True
        NetshRoutingIPv6ShowData.Item(Cntr).SubCommandsCollection = InitializeNetshRoutingIPv6ShowPersistentRouteData()

        ' Three entries, indexes 0 to 2, so Count is 3.
        NetshRoutingIPv6ShowData.Count = Cntr + 1
        InitializeNetshRoutingIPv6ShowData = NetshRoutingIPv6ShowData
    End Function
End Module
