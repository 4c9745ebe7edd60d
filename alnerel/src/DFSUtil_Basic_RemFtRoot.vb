' Builds the leaf option list behind the /remftroot: switch: a root name text box, the shared
' server and share switches, and a help entry. The root name takes globalNextSyntaxPosition_
' itself and each later entry adds 1, so a base of 2 gives 2, 3, 4 and 5.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic
Imports System

Module DFSUtil_Basic_RemFtRoot
	
	Public Function InitializeDFSUtilBasicRemFtRootData() As MyCommandItemCollection
		
		Dim ItemColl As MyCommandItemCollection
		ItemColl.ExtractDataOfSelectedItemOnly = False
		ItemColl.IsEndOfBranch = True
		ItemColl.CurrentlySelectedItemIndex = -1
		
		Dim Item As MyCommandItem
		Dim i, CurSyntaxPosition As Integer
		
		i = -1
		CurSyntaxPosition = globalNextSyntaxPosition_
		
		'1=Root name
		Item = InitializeMyCommandItem
		
		i = i + 1
		' Unlike the other text entries in these lists, this one sets no IsRequired flag and uses
		' the group 2 background color.
		Item.Index = i
		Item.DisplayName = "Root Name"
		Item.Switch = "/remftroot:"
		Item.InputControlType = InputControlTypeEnum.TextBox
		Item.AutoQuote = True
		Item.ConcatenateTextValueToPrevText = True
		Item.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
		Item.SyntaxPosition = CurSyntaxPosition
		ReDim Preserve ItemColl.Item(i)
		ItemColl.Item(i) = Item
		
		'2=Server name
		i = i + 1
		CurSyntaxPosition = CurSyntaxPosition + 1
		ReDim Preserve ItemColl.Item(i)
		' The Index and SyntaxPosition from the shared builder are replaced right after the copy.
		ItemColl.Item(i) = InitializeDFSUtilServerSharedSwitchData
		ItemColl.Item(i).Index = i
		ItemColl.Item(i).SyntaxPosition = CurSyntaxPosition
		
		
		'3=Share Name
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
		
		HelpItem.Index = i
		HelpItem.DisplayName = "Help"
		HelpItem.Switch = "/?"
		HelpItem.ExecuteOnDBLClick = True
		HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
		HelpItem.IsHelpItem = True
		HelpItem.SyntaxPosition = CurSyntaxPosition
		
		ReDim Preserve ItemColl.Item(i)
		ItemColl.Item(i) = HelpItem
		
		' Four entries leave i at 3, so Count becomes 4.
		ItemColl.Count = i + 1
		
		InitializeDFSUtilBasicRemFtRootData = ItemColl
		
	End Function
	
End Module
