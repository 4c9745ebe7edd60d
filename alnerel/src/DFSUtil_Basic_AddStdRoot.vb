' Builds a leaf option list of the shared server and share switches, a required comment text box
' and a help entry, in that order. Each entry gets its array index and a syntax position one above
' the previous, starting one above globalNextSyntaxPosition_. That global is only read here, so
' the caller must set it first. A base of 10 gives positions 11 to 14.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic
Imports System


Module DFSUtil_Basic_AddStdRoot
	
	Public Function InitializeDFSUtilBasicAddStdRootData() As MyCommandItemCollection
		
		Dim ItemColl As MyCommandItemCollection
		ItemColl.ExtractDataOfSelectedItemOnly = False
		ItemColl.IsEndOfBranch = True
		ItemColl.CurrentlySelectedItemIndex = -1
		
		Dim Item As MyCommandItem
		Dim i, CurSyntaxPosition As Integer
		
		i = -1
		CurSyntaxPosition = globalNextSyntaxPosition_
		
		'sub commands
		'1=switch
		i = i + 1
		CurSyntaxPosition = CurSyntaxPosition + 1
		
		ReDim Preserve ItemColl.Item(i)
		' The shared builder's item is copied in, then its Index and SyntaxPosition are replaced
		' with this list's values.
		ItemColl.Item(i) = InitializeDFSUtilServerSharedSwitchData
		ItemColl.Item(i).Index = i
		ItemColl.Item(i).SyntaxPosition = CurSyntaxPosition
		
		'2=switch
		i = i + 1
		CurSyntaxPosition = CurSyntaxPosition + 1
		
		ReDim Preserve ItemColl.Item(i)
		ItemColl.Item(i) = InitializeDFSUtilShareSharedSwitchData
		ItemColl.Item(i).Index = i
		ItemColl.Item(i).SyntaxPosition = CurSyntaxPosition
		
		'add the comment
		Item = InitializeMyCommandItem
		
		i = i + 1
		CurSyntaxPosition = CurSyntaxPosition + 1
		Item.Index = i
		Item.DisplayName = "Comment"
		Item.Switch = "/comment:"
		Item.IsRequired = True
		Item.InputControlType = InputControlTypeEnum.TextBox
		Item.AutoQuote = True
		Item.ConcatenateTextValueToPrevText = True
		Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
		Item.SyntaxPosition = CurSyntaxPosition
		ReDim Preserve ItemColl.Item(i)
		ItemColl.Item(i) = Item
		
		'add the help
		Dim HelpItem As MyCommandItem
		i = i + 1
		CurSyntaxPosition = CurSyntaxPosition + 1
		
		' HelpItem does not go through InitializeMyCommandItem, so every field not set below keeps
		' the type's default value.
		HelpItem.Index = i
		HelpItem.DisplayName = "Help"
		HelpItem.Switch = "/?"
		HelpItem.ExecuteOnDBLClick = True
		HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
		HelpItem.IsHelpItem = True
		HelpItem.SyntaxPosition = CurSyntaxPosition
		
		ReDim Preserve ItemColl.Item(i)
		ItemColl.Item(i) = HelpItem
		
		' Count is written once at the end; four entries leave i at 3, so Count is 4.
		ItemColl.Count = i + 1
		
		InitializeDFSUtilBasicAddStdRootData = ItemColl
		
	End Function
End Module
