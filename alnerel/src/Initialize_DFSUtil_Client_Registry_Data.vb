' Builds the registry branch of the client menu: PC Timeout and DC Name Delay entries, each with a
' switch word and a nested collection from its own builder, plus a Help entry. It raises the
' shared position counter by one while building and lowers it again before returning.
Imports alnerel.Declarations
Module Initialize_DFSUtil_Client_Registry_Data
	Function InitializeDFSUtilClientRegistryData() As MyCommandItemCollection
		Dim mc As New MyCommandItemCollection
		mc.ExtractDataOfSelectedItemOnly = True
		mc.CurrentlySelectedItemIndex = -1
		Dim i As Integer = -1
		
		globalNextSyntaxPosition_ += 1
		
		'PC Timeout Sub Parent
		i += 1
		ReDim Preserve mc.Item(i)
		With mc.Item(i)
			.DisplayName = "PC Timeout"
			.FullName = "Provider Cache Timeout"
			.Description = "Set/View the Provider Cache Timeout In Minutes key"
			.SyntaxPosition = globalNextSyntaxPosition_
			.Switch = "providercachetimeout"
			.Index = i
			' Nested builders see the raised counter. If it was 2 on entry, these entries sit at
			' 3, the timeout menu's entries at 4 and its Client field at 5.
			.SubCommandsCollection = InitializeDFSUtilClientRegistryPCTimeoutData()
		End With
		
		'DC Name Delay Key Parent
		i += 1
		ReDim Preserve mc.Item(i)
		With mc.Item(i)
			.DisplayName = "DC Name Delay"
			.FullName = "DFS DC Name Delay"
			.Description = "Set/Reset/View the DFS DC Name Delay key"
			.SyntaxPosition = globalNextSyntaxPosition_
			.Switch = "dfsdcnamedelay"
			.Index = i
			.SubCommandsCollection = InitializeDFSUtilClientRegistryDFSDCNameDelayData()
		End With
		
		'Help Sub
		i += 1
		ReDim Preserve mc.Item(i)
		With mc.Item(i)
			.DisplayName = "Help"
			.SyntaxPosition = globalNextSyntaxPosition_
			.Switch = "/?"
			.ExecuteOnDBLClick = True
			.Index = i
		End With
		' Three entries leave i at 2, so Count is 3.
		mc.Count = i + 1
		
		
		globalNextSyntaxPosition_ -= 1
		Return mc
	End Function
	
End Module
