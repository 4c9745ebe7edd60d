' Builds the top-level menu of the WEvtUtil command tree as one MyCommandItemCollection of twelve
' sub-commands plus a help item. All thirteen share one syntax position, and nine of them get a
' child collection from another initializer, such as InitializeWEvtUtilSetLogsData. The shared
' counter alnerel.globalNextSyntaxPosition_ is advanced once on entry. It is then put back to that
' value before every item, so each child initializer starts from the same base however far the
' previous child moved it. Items are written into an array that grows by one slot each time, and
' Count is set after the last one.
Option Strict Off
Option Explicit On

Module WEvtUtil
	''' <summary>
	''' Slots are filled in the order listed, 0 through 12, and each slot's Index is set to its own
	''' slot number, so the menu order is the array order.
	''' </summary>
	Function InitializeWEvtUtilData() As MyCommandItemCollection
		Dim oItemsColl As MyCommandItemCollection
		
		Dim itemofSyntaxIndex As Integer
		Dim syntaxPosVal As Integer
		' Reserves one position for this level. For example, entering with the counter at 3 leaves
		' it at 4, and every item below is given SyntaxPosition 4, because syntaxPosVal never
		' changes after the next assignment.
		alnerel.globalNextSyntaxPosition_ = alnerel.globalNextSyntaxPosition_ + 1
		
		With oItemsColl
			
			
			' This level sets ExtractDataOfSelectedItemOnly to True, where the set-log option list
			' sets it False. The selection index starts at -1, one below the first slot.
			.ExtractDataOfSelectedItemOnly = True
			.CurrentlySelectedItemIndex = -1
			
			
			' Starting one below zero lets the increment before each item land the first item on
			' slot 0.
			itemofSyntaxIndex = -1
			syntaxPosVal = alnerel.globalNextSyntaxPosition_
			
			
			itemofSyntaxIndex = itemofSyntaxIndex + 1
			' The counter is put back before every item because the previous item's child
			' initializer changed it. In the example, the set-log builder raises it from 4 to 5.
			' Without this reset, the next sibling's child builder would start from 5 instead of
			' 4.
			alnerel.globalNextSyntaxPosition_ = syntaxPosVal
			
			
			' ReDim Preserve grows the array by one slot and keeps the earlier items. Fields here
			' are written straight into the new slot rather than built through
			' InitializeMyCommandItem, so any field not assigned keeps its default value.
			ReDim Preserve .Item(itemofSyntaxIndex)
			.Item(itemofSyntaxIndex).DisplayName = "Enumerate Logs"
			.Item(itemofSyntaxIndex).FullName = ""
			.Item(itemofSyntaxIndex).Description = "List the names of all logs"
			.Item(itemofSyntaxIndex).SyntaxPosition = syntaxPosVal
			.Item(itemofSyntaxIndex).Switch = "enum-logs"
			.Item(itemofSyntaxIndex).Index = itemofSyntaxIndex
			' ExecuteOnDBLClick is set only on the three items that get no child collection:
			' enum-logs, enum-publishers and Help.
			.Item(itemofSyntaxIndex).ExecuteOnDBLClick = True
			
			
			itemofSyntaxIndex = itemofSyntaxIndex + 1
			alnerel.globalNextSyntaxPosition_ = syntaxPosVal
			
			
			ReDim Preserve .Item(itemofSyntaxIndex)
			.Item(itemofSyntaxIndex).DisplayName = "Get Log"
			.Item(itemofSyntaxIndex).FullName = ""
			.Item(itemofSyntaxIndex).Description = "Get log configuration information"
			.Item(itemofSyntaxIndex).SyntaxPosition = syntaxPosVal
			.Item(itemofSyntaxIndex).Switch = "get-log"
			.Item(itemofSyntaxIndex).Index = itemofSyntaxIndex
			' The child initializer runs at this point, after the reset, so it sees the shared
			' base (4 in the example). It places its own items above that base and leaves the
			' counter raised, which the next reset undoes.
			.Item(itemofSyntaxIndex).SubCommandsCollection = InitializeWEvtUtilGetLogsData
			
			
			itemofSyntaxIndex = itemofSyntaxIndex + 1
			alnerel.globalNextSyntaxPosition_ = syntaxPosVal
			
			
			ReDim Preserve .Item(itemofSyntaxIndex)
			.Item(itemofSyntaxIndex).DisplayName = "set Log"
			.Item(itemofSyntaxIndex).FullName = ""
			.Item(itemofSyntaxIndex).Description = "Modify configuration of a log"
			.Item(itemofSyntaxIndex).SyntaxPosition = syntaxPosVal
			.Item(itemofSyntaxIndex).Switch = "set-log"
			.Item(itemofSyntaxIndex).Index = itemofSyntaxIndex
			.Item(itemofSyntaxIndex).SubCommandsCollection = InitializeWEvtUtilSetLogsData
			
			
			itemofSyntaxIndex = itemofSyntaxIndex + 1
			alnerel.globalNextSyntaxPosition_ = syntaxPosVal
			
			
			ReDim Preserve .Item(itemofSyntaxIndex)
			.Item(itemofSyntaxIndex).DisplayName = "enum publishers"
			.Item(itemofSyntaxIndex).FullName = "enumerate publishers"
			.Item(itemofSyntaxIndex).Description = "List event publishers"
			.Item(itemofSyntaxIndex).SyntaxPosition = syntaxPosVal
			.Item(itemofSyntaxIndex).Switch = "enum-publishers"
			.Item(itemofSyntaxIndex).Index = itemofSyntaxIndex
			.Item(itemofSyntaxIndex).ExecuteOnDBLClick = True
			
			
			itemofSyntaxIndex = itemofSyntaxIndex + 1
			alnerel.globalNextSyntaxPosition_ = syntaxPosVal
			
			
			ReDim Preserve .Item(itemofSyntaxIndex)
			.Item(itemofSyntaxIndex).DisplayName = "get publisher"
			.Item(itemofSyntaxIndex).FullName = ""
			.Item(itemofSyntaxIndex).Description = "Get publisher configuration information"
			.Item(itemofSyntaxIndex).SyntaxPosition = syntaxPosVal
			.Item(itemofSyntaxIndex).Switch = "get-publisher"
			.Item(itemofSyntaxIndex).Index = itemofSyntaxIndex
			.Item(itemofSyntaxIndex).SubCommandsCollection = InitializeWEvtUtilGetPublisherData
			
			
			itemofSyntaxIndex = itemofSyntaxIndex + 1
			alnerel.globalNextSyntaxPosition_ = syntaxPosVal
			
			
			ReDim Preserve .Item(itemofSyntaxIndex)
			.Item(itemofSyntaxIndex).DisplayName = "install manifest"
			.Item(itemofSyntaxIndex).FullName = ""
			.Item(itemofSyntaxIndex).Description = "Install event publishers and logs from manifest"
			.Item(itemofSyntaxIndex).SyntaxPosition = syntaxPosVal
			.Item(itemofSyntaxIndex).Switch = "install-manifest"
			.Item(itemofSyntaxIndex).Index = itemofSyntaxIndex
			.Item(itemofSyntaxIndex).SubCommandsCollection = InitializeWEvtUtilInstallManifestData
			
			
			itemofSyntaxIndex = itemofSyntaxIndex + 1
			alnerel.globalNextSyntaxPosition_ = syntaxPosVal
			
			
			ReDim Preserve .Item(itemofSyntaxIndex)
			.Item(itemofSyntaxIndex).DisplayName = "uninst manifest"
			.Item(itemofSyntaxIndex).FullName = "uninstall-manifest"
			.Item(itemofSyntaxIndex).Description = "Uninstall event publishers and logs from manifest"
			.Item(itemofSyntaxIndex).SyntaxPosition = syntaxPosVal
			.Item(itemofSyntaxIndex).Switch = "uninstall-manifest"
			.Item(itemofSyntaxIndex).Index = itemofSyntaxIndex
			' This is the same initializer the install-manifest item calls. It runs a second time
			' here, and the reset before the next item again cancels whatever it did to the
			' counter.
			.Item(itemofSyntaxIndex).SubCommandsCollection = InitializeWEvtUtilInstallManifestData
			
			
			itemofSyntaxIndex = itemofSyntaxIndex + 1
			alnerel.globalNextSyntaxPosition_ = syntaxPosVal
			
			
			ReDim Preserve .Item(itemofSyntaxIndex)
			.Item(itemofSyntaxIndex).DisplayName = "query events"
			.Item(itemofSyntaxIndex).FullName = ""
			.Item(itemofSyntaxIndex).Description = "Query events from a log or log file"
			.Item(itemofSyntaxIndex).SyntaxPosition = syntaxPosVal
			.Item(itemofSyntaxIndex).Switch = "query-events"
			.Item(itemofSyntaxIndex).Index = itemofSyntaxIndex
			.Item(itemofSyntaxIndex).SubCommandsCollection = InitializeWEvtUtilQueryEventsData
			
			
			itemofSyntaxIndex = itemofSyntaxIndex + 1
			alnerel.globalNextSyntaxPosition_ = syntaxPosVal
			
			
			ReDim Preserve .Item(itemofSyntaxIndex)
			.Item(itemofSyntaxIndex).DisplayName = "get log info"
			.Item(itemofSyntaxIndex).FullName = ""
			.Item(itemofSyntaxIndex).Description = "Get log status information"
			.Item(itemofSyntaxIndex).SyntaxPosition = syntaxPosVal
			.Item(itemofSyntaxIndex).Switch = "get-loginfo"
			.Item(itemofSyntaxIndex).Index = itemofSyntaxIndex
			.Item(itemofSyntaxIndex).SubCommandsCollection = InitializeWEvtUtilGetLogInfoData
			
			
			itemofSyntaxIndex = itemofSyntaxIndex + 1
			alnerel.globalNextSyntaxPosition_ = syntaxPosVal
			
			
			ReDim Preserve .Item(itemofSyntaxIndex)
			.Item(itemofSyntaxIndex).DisplayName = "export log"
			.Item(itemofSyntaxIndex).FullName = ""
			.Item(itemofSyntaxIndex).Description = "Export a log"
			.Item(itemofSyntaxIndex).SyntaxPosition = syntaxPosVal
			.Item(itemofSyntaxIndex).Switch = "export-log"
			.Item(itemofSyntaxIndex).Index = itemofSyntaxIndex
			.Item(itemofSyntaxIndex).SubCommandsCollection = InitializeWEvtUtilExportLogData
			
			
			itemofSyntaxIndex = itemofSyntaxIndex + 1
			alnerel.globalNextSyntaxPosition_ = syntaxPosVal
			
			
			ReDim Preserve .Item(itemofSyntaxIndex)
			.Item(itemofSyntaxIndex).DisplayName = "archive log"
			.Item(itemofSyntaxIndex).FullName = ""
			.Item(itemofSyntaxIndex).Description = "Archive an exported log"
			.Item(itemofSyntaxIndex).SyntaxPosition = syntaxPosVal
			.Item(itemofSyntaxIndex).Switch = "archive-log"
			.Item(itemofSyntaxIndex).Index = itemofSyntaxIndex
			.Item(itemofSyntaxIndex).SubCommandsCollection = InitializeWEvtUtilArchiveLogData
			
			
			itemofSyntaxIndex = itemofSyntaxIndex + 1
			alnerel.globalNextSyntaxPosition_ = syntaxPosVal
			
			
			ReDim Preserve .Item(itemofSyntaxIndex)
			.Item(itemofSyntaxIndex).DisplayName = "clear log"
			.Item(itemofSyntaxIndex).FullName = ""
			.Item(itemofSyntaxIndex).Description = "Clear a log"
			.Item(itemofSyntaxIndex).SyntaxPosition = syntaxPosVal
			.Item(itemofSyntaxIndex).Switch = "clear-log"
			.Item(itemofSyntaxIndex).Index = itemofSyntaxIndex
			.Item(itemofSyntaxIndex).SubCommandsCollection = InitializeWEvtUtilClearLogData
			
			' help item
			itemofSyntaxIndex = itemofSyntaxIndex + 1
			' Help has no child collection, so after this reset the counter stays at the shared
			' base when the function returns. FullName and Description are not assigned for this
			' item.
			alnerel.globalNextSyntaxPosition_ = syntaxPosVal
			
			ReDim Preserve .Item(itemofSyntaxIndex)
			.Item(itemofSyntaxIndex).DisplayName = "Help"
			.Item(itemofSyntaxIndex).SyntaxPosition = syntaxPosVal
			.Item(itemofSyntaxIndex).Switch = "/?"
			.Item(itemofSyntaxIndex).Index = itemofSyntaxIndex
			.Item(itemofSyntaxIndex).ExecuteOnDBLClick = True
			
			' Count is one more than the last slot used: 12 + 1 = 13.
			.Count = itemofSyntaxIndex + 1
		End With
		InitializeWEvtUtilData = oItemsColl
	End Function
End Module
