' Builds the diagnostics menu level with four commands, each carrying a switch word and a nested
' terminal collection from its own builder, plus Help. ExtractDataOfSelectedItemOnly is True here,
' while the terminal lists set it to False. The shared position counter is raised before any
' nested builder runs and lowered before returning. As a result, all five entries share one
' position and the nested fields follow it.
Imports alnerel.Declarations
Module Initialize_DFSUtil_Diagnostics_Data
	Function InitializeDFSUtilDiagnosticsData() As MyCommandItemCollection
		Dim mc As New MyCommandItemCollection
		mc.ExtractDataOfSelectedItemOnly = True
		' The value -1 lies outside the 0-based item indexes, so it names none of the entries.
		mc.CurrentlySelectedItemIndex = -1
		Dim i As Integer = -1
		
		' Example: a counter of 2 on entry becomes 3, and the clean list then places its share at
		' 4, Verbose at 5 and Help at 6.
		globalNextSyntaxPosition_ += 1
		
		'UnMap Dom Rt Sub Parent
		i += 1
		ReDim Preserve mc.Item(i)
		With mc.Item(i)
			.DisplayName = "UnMap Dom Rt"
			.FullName = "Unmap Domain Root"
			.Description = "Delete obsolete references to a domain-based root target"
			.SyntaxPosition = globalNextSyntaxPosition_
			.Switch = "unmapdomroot"
			.Index = i
			.SubCommandsCollection = InitializeDFSUtilDiagnosticsUnMapDomRootData()
		End With
		
		'Clean Sub Parent
		i += 1
		ReDim Preserve mc.Item(i)
		With mc.Item(i)
			.DisplayName = "Clean"
			.Description = "Remove a reference to an obsolete root from host machine"
			.SyntaxPosition = globalNextSyntaxPosition_
			.Switch = "clean"
			.Index = i
			.SubCommandsCollection = InitializeDFSUtilDiagnosticsCleanData()
		End With
		
		'View DFS Dirs Sub Parent
		i += 1
		ReDim Preserve mc.Item(i)
		With mc.Item(i)
			.DisplayName = "View DFS Dirs"
			.Description = "List/Remove all DFS reparse directories in a volume"
			.SyntaxPosition = globalNextSyntaxPosition_
			.Switch = "viewdfsdirs"
			.Index = i
			.SubCommandsCollection = InitializeDFSUtilDiagnosticsViewDFSDirsData()
		End With
		
		'View DFS Path Sub Parent
		i += 1
		ReDim Preserve mc.Item(i)
		With mc.Item(i)
			.DisplayName = "View DFS Path"
			.Description = "Resolve a DfsPath to a destination UNC path"
			.SyntaxPosition = globalNextSyntaxPosition_
			.Switch = "viewdfspath"
			.Index = i
			.SubCommandsCollection = InitializeDFSUtilDiagnosticsViewDFSPathData()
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
		' Five entries leave i at 4, so Count is 5.
		mc.Count = i + 1
		
		
		' The counter returns to its entry value, 2 in the example above.
		globalNextSyntaxPosition_ -= 1
		Return mc
	End Function
	
End Module
