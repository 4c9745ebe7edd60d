' Fills the level under AAAA > Set > Configuration in the global NetCommandsVirtualListviewTrEE_
' in place, with three entries: a required data-block file, a type picker and help. Every write
' walks the same path down from Item(parentIndeX_). InitializeNetshAAAASetData must already have
' created the Configuration slot, and it calls this function as its final step. No local
' collection is built; the work is done entirely on the shared tree.
Option Strict Off
Option Explicit On

Module Netsh_AAAA_Set_Config
	''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	'Initializes data for Netsh AAAA SET Configuration
	''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	Public Function InitializeNetshAAAASetConfigData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
		
		'          ÀÄ<strong>Configuration </strong> <u>NetCommandsVirtualListviewTrEE_.Item(15).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0)</u>
		'                  ÀÄ<strong>Data Block File </strong> <u>NetCommandsVirtualListviewTrEE_.Item(15).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0)</u>
		'                  ÀÄ<strong>Type </strong> <u>NetCommandsVirtualListviewTrEE_.Item(15).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1)</u>
		'                  ÀÄ<strong>Help </strong> <u>NetCommandsVirtualListviewTrEE_.Item(15).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2)</u>
		NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Count = 3
		' This level sets False here and IsEndOfBranch True on the next line, the reverse of the
		' Set level above it (True and False), which makes this the last level of the branch.
		NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
		NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.IsEndOfBranch = True
		' -1 is not a valid slot, so this level starts with no entry selected.
		NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.CurrentlySelectedItemIndex = -1
		NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.ParentName = "Netsh AAAA Set Config"
		
		' ReDim without Preserve sets the upper bound to 2, giving the three slots that match
		' Count = 3. It also discards anything already at this level, so a second call rebuilds
		' the level instead of adding to it.
		ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2)
		
		'***************************************************************
		'Netsh AAAA Set Config
		'***************************************************************
		
		'   Config Data Block File
		With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0)
			.DisplayName = "Data Block File"
			.Index = 0
			.Switch = "blob="
			.InputControlType = InputControlTypeEnum.TextBox
			.BrowseDialogType = Declarations.BrowseDialogTypeStruct.FileOpen
			' This is the only entry here marked IsRequired. It uses the FileOpen browse dialog,
			' where the output entries of the dump and show leaves use FileSave.
			.IsRequired = True
			.AutoQuote = True
			.ConcatenateTextValueToPrevText = True
			.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
			.SyntaxPosition = 6
		End With
		
		'   Config Type
		With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1)
			.DisplayName = "Type"
			.Switch = "type="
			.Index = 1
			' TextAndComboBox lets the value come from the five choices set up below, and
			' ConcatenateTextValueToPrevText is set as it is for the file entry.
			.InputControlType = InputControlTypeEnum.TextAndComboBox
			.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
			.ConcatenateTextValueToPrevText = True
			.SyntaxPosition = 5
			' ReDim to upper bound 4 gives the five slots that match ComboBoxItems.Count = 5. Each
			' choice pairs a DisplayName with its Switch text; for example, "Clients" maps to
			' "clients".
			ReDim .ComboBoxItems.Item(4)
			.ComboBoxItems.Count = 5
			.ComboBoxItems.Item(0).DisplayName = "Server Settings"
			.ComboBoxItems.Item(0).Switch = "server_settings"
			.ComboBoxItems.Item(1).DisplayName = "Clients"
			.ComboBoxItems.Item(1).Switch = "clients"
			.ComboBoxItems.Item(2).DisplayName = "Connection Request Policies"
			.ComboBoxItems.Item(2).Switch = "connection_request_policies"
			.ComboBoxItems.Item(3).DisplayName = "Logging"
			.ComboBoxItems.Item(3).Switch = "logging"
			.ComboBoxItems.Item(4).DisplayName = "Remote Access Policies"
			.ComboBoxItems.Item(4).Switch = "remote_access_policies"
		End With
		
		'   Config Help
		With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2)
			
			.DisplayName = "Help"
			.Switch = "/?"
			.Index = 2
			' The help entry has the same flags as the help entries in the dump and show leaves:
			' it runs on double-click, is flagged IsHelpItem and uses the help background color.
			.ExecuteOnDBLClick = True
			.IsHelpItem = True
			.PermanentBgColor = globalHelpItemBackgroundColoR_
			.SyntaxPosition = 7
		End With
		
	End Function
	
End Module
