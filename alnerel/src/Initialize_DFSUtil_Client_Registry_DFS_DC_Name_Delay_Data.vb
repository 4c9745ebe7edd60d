' Builds the menu level under the DC-name-delay registry key with Display, Set, Reset and Help
' entries. Each of the first three hangs off a fresh collection from
' InitializeDFSUtilClientRegistryPCTimeoutDisplayData, which supplies a Client text box and Help.
' Display sets no Switch, while Set and Reset carry set and reset.
Imports alnerel.Declarations
Module Initialize_DFSUtil_Client_Registry_DFS_DC_Name_Delay_Data
	Function InitializeDFSUtilClientRegistryDFSDCNameDelayData() As MyCommandItemCollection
		Dim mc As New MyCommandItemCollection
		mc.ExtractDataOfSelectedItemOnly = True
		mc.CurrentlySelectedItemIndex = -1
		Dim i As Integer = -1
		
		' The counter is raised before the child builders run, so every entry here shares this
		' position and the children's fields start one position deeper.
		globalNextSyntaxPosition_ += 1
		
		'Display Sub Parent
		i += 1
		ReDim Preserve mc.Item(i)
		With mc.Item(i)
			.DisplayName = "Display"
			.Description = "Display the registry key DfsDcNameDelay on a client"
			.SyntaxPosition = globalNextSyntaxPosition_
			.Index = i
			.SubCommandsCollection = InitializeDFSUtilClientRegistryPCTimeoutDisplayData()
		End With
		
		'Set Sub Parent
		i += 1
		ReDim Preserve mc.Item(i)
		With mc.Item(i)
			.DisplayName = "Set"
			.Description = "Set the DfsDcNameDelay key"
			.SyntaxPosition = globalNextSyntaxPosition_
			.Switch = "set"
			.Index = i
			.SubCommandsCollection = InitializeDFSUtilClientRegistryPCTimeoutDisplayData()
		End With
		
		'Reset Sub Parent
		i += 1
		ReDim Preserve mc.Item(i)
		With mc.Item(i)
			.DisplayName = "Reset"
			.Description = "Reset the DfsDcNameDelay key"
			.SyntaxPosition = globalNextSyntaxPosition_
			.Switch = "reset"
			.Index = i
			.SubCommandsCollection = InitializeDFSUtilClientRegistryPCTimeoutDisplayData()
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
		mc.Count = i + 1
		
		
		' Undoing the raise hands the counter back to the caller unchanged, so menus built after
		' this one see the same starting level.
		globalNextSyntaxPosition_ -= 1
		Return mc
	End Function
	
End Module
