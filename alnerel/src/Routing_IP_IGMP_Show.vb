''' <summary>
''' Builds the menu of IGMP show commands that the top IGMP menu hangs under its show entry. Of the
''' eight entries, global is a leaf run on double click, six open a parameter form produced by their
''' own builder, and the last is help. All eight share SyntaxPosition 6, and the collection sets
''' ExtractDataOfSelectedItemOnly just as the IGMP menu above it does.
''' </summary>
Module Routing_IP_IGMP_Show
    Public Function InitializeNetshRoutingIPIGMPShowData() As MyCommandItemCollection
		Dim _IPCommandData As MyCommandItemCollection
		With _IPCommandData
			' Bound 7 means eight slots, matching Count = 8; the six builder calls below run while
			' this collection is being filled, so each returned form exists before this function
			' returns.
			.Item = New MyCommandItem(7) {}
			.Count = 8
			.ExtractDataOfSelectedItemOnly = True
			.CurrentlySelectedItemIndex = -1
			.ParentName = "Netsh Routing IP IGMP Show"

			.Item(0).DisplayName = "Global"
			.Item(0).FullName = "IGMP Global Parameters"
			.Item(0).Switch = "global"
			.Item(0).SyntaxPosition = 6
			.Item(0).Index = 0
			.Item(0).ExecuteOnDBLClick = True
			' Global has no SubCommandsCollection, so IsLeaf marks it as the end of its path.
			.Item(0).IsLeaf = True

			.Item(1).DisplayName = "Group table"
			.Item(1).FullName = "IGMP Hosts Group Table for a Multicast Group"
			.Item(1).Switch = "grouptable"
			.Item(1).SyntaxPosition = 6
			.Item(1).Index = 1
			.Item(1).SubCommandsCollection = InitializeNetshRoutingIPIGMPShowGroupTableData()

			.Item(2).DisplayName = "IF statistics"
			.Item(2).FullName = "IGMP Statistics for the Specified Interface"
			.Item(2).Switch = "ifstats"
			.Item(2).SyntaxPosition = 6
			.Item(2).Index = 2
			.Item(2).SubCommandsCollection = InitializeNetshRoutingIPIGMPShowIFStatisticsData()

			.Item(3).DisplayName = "IF table"
			.Item(3).FullName = "IGMP Host Groups for a Specified Interface"
			.Item(3).Switch = "iftable"
			.Item(3).SyntaxPosition = 6
			.Item(3).Index = 3
			.Item(3).SubCommandsCollection = InitializeNetshRoutingIPIGMPShowIFTableData()

			.Item(4).DisplayName = "Interface"
			.Item(4).FullName = "IGMP Configuration of the Specified Interface"
			.Item(4).Switch = "interface"
			.Item(4).SyntaxPosition = 6
			.Item(4).Index = 4
			.Item(4).SubCommandsCollection = InitializeNetshRoutingIPIGMPShowInterfaceData()

			.Item(5).DisplayName = "Proxy grp table"
			.Item(5).FullName = "IGMP Hosts Group Table for an IGMP Proxy Interface"
			.Item(5).Switch = "proxygrouptable"
			.Item(5).SyntaxPosition = 6
			.Item(5).Index = 5
			.Item(5).SubCommandsCollection = InitializeNetshRoutingIPIGMPShowProxyGroupTableData()

			.Item(6).DisplayName = "RAS grp table"
			' The description is the only one in this menu written in lower case.
			.Item(6).FullName = "hosts group table for a remote access client interface"
			.Item(6).Switch = "rasgrouptable"
			.Item(6).SyntaxPosition = 6
			.Item(6).Index = 6
			.Item(6).SubCommandsCollection = InitializeNetshRoutingIPIGMPShowRASGroupTableData()

			.Item(7).DisplayName = "Help"
			.Item(7).Switch = "?"
			.Item(7).SyntaxPosition = 6
			.Item(7).Index = 7
			.Item(7).ExecuteOnDBLClick = True
		End With
		Return _IPCommandData
	End Function

End Module
