' Builds the provider-cache-timeout menu level: a Display entry without a switch, a Set entry with
' the set switch, and Help. Display and Set each get a terminal collection from their own builder.
' Both are built while the shared position counter is raised by one, and the counter is lowered
' back before returning.
Imports alnerel.Declarations
Module Initialize_DFSUtil_Client_Registry_PC_Timeout_Data
	Function InitializeDFSUtilClientRegistryPCTimeoutData() As MyCommandItemCollection
		Dim mc As New MyCommandItemCollection
		mc.ExtractDataOfSelectedItemOnly = True
		mc.CurrentlySelectedItemIndex = -1
		Dim i As Integer = -1
		
		globalNextSyntaxPosition_ += 1
		
		'Display Sub Parent
		i += 1
		ReDim Preserve mc.Item(i)
		With mc.Item(i)
			.DisplayName = "Display"
			.Description = "View the Provider Cache Timeout In Minutes key"
			.SyntaxPosition = globalNextSyntaxPosition_
			.Index = i
			.SubCommandsCollection = InitializeDFSUtilClientRegistryPCTimeoutDisplayData()
		End With
		
		'Set Sub Parent
		i += 1
		ReDim Preserve mc.Item(i)
		With mc.Item(i)
			.DisplayName = "Set"
			.Description = "Set the ProviderCacheTimeoutInMinutes key"
			.SyntaxPosition = globalNextSyntaxPosition_
			.Switch = "set"
			.Index = i
			.SubCommandsCollection = InitializeDFSUtilClientRegistryPCTimeoutSetData()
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
		' Three entries leave i at 2, so Count is 3, matching the array length.
		mc.Count = i + 1
		
		
		' Without this decrement, every menu built afterwards at the same level would sit one
		' position too deep.
		globalNextSyntaxPosition_ -= 1
		Return mc
	End Function
	
End Module
