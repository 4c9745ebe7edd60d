' Builds a leaf option list of the shared server and share switches followed by a help entry.
' Positions start one above globalNextSyntaxPosition_, so a base of 6 places the three entries at
' 7, 8 and 9. The global itself is left unchanged.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic
Imports System

Module DFSUtil_Basic_RemStdRoot
	
	Public Function InitializeDFSUtilBasicRemStdRootData() As MyCommandItemCollection
		
		Dim ItemColl As MyCommandItemCollection
		ItemColl.ExtractDataOfSelectedItemOnly = False
		ItemColl.IsEndOfBranch = True
		ItemColl.CurrentlySelectedItemIndex = -1
		
		Dim Item As MyCommandItem
		Dim i, CurSyntaxPosition As Integer
		
		i = -1
		CurSyntaxPosition = globalNextSyntaxPosition_
		
		'1
		i = i + 1
		CurSyntaxPosition = CurSyntaxPosition + 1
		ReDim Preserve ItemColl.Item(i)
		ItemColl.Item(i) = InitializeDFSUtilServerSharedSwitchData
		ItemColl.Item(i).Index = i
		ItemColl.Item(i).SyntaxPosition = CurSyntaxPosition
		
		'2
		i = i + 1
		CurSyntaxPosition = CurSyntaxPosition + 1
		ReDim Preserve ItemColl.Item(i)
		ItemColl.Item(i) = InitializeDFSUtilShareSharedSwitchData
		ItemColl.Item(i).Index = i
		ItemColl.Item(i).SyntaxPosition = CurSyntaxPosition
		
		'add the help
		Dim HelpItem As MyCommandItem
		i = i + 1
		CurSyntaxPosition = CurSyntaxPosition + 1
		
		' HelpItem skips InitializeMyCommandItem, so fields not set below keep the type's
		' defaults.
		HelpItem.Index = i
		HelpItem.DisplayName = "Help"
		HelpItem.Switch = "/?"
		HelpItem.ExecuteOnDBLClick = True
		HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
		HelpItem.IsHelpItem = True
		HelpItem.SyntaxPosition = CurSyntaxPosition
		
		ReDim Preserve ItemColl.Item(i)
		ItemColl.Item(i) = HelpItem
		
		' Three entries leave i at 2, giving Count 3.
		ItemColl.Count = i + 1
		
		InitializeDFSUtilBasicRemStdRootData = ItemColl
		
	End Function
	
End Module
