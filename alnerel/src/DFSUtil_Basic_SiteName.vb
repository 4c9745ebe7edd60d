' Builds the leaf option list behind the /sitename: switch: one required machine text box and a
' help entry. Positions start one above globalNextSyntaxPosition_, which is only read here, so a
' base of 0 gives 1 and 2.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic
Imports System


Module DFSUtil_Basic_SiteName
	
	
	
	Public Function InitializeDFSUtilBasicSiteNameData() As MyCommandItemCollection
		
		Dim ItemColl As MyCommandItemCollection
		ItemColl.ExtractDataOfSelectedItemOnly = False
		ItemColl.IsEndOfBranch = True
		ItemColl.CurrentlySelectedItemIndex = -1
		
		Dim Item As MyCommandItem
		Dim i, CurSyntaxPosition As Integer
		
		i = -1
		CurSyntaxPosition = globalNextSyntaxPosition_
		
		'add the machine
		Item = InitializeMyCommandItem
		
		i = i + 1
		CurSyntaxPosition = CurSyntaxPosition + 1
		Item.Index = i
		Item.DisplayName = "Machine"
		Item.Switch = "/sitename:"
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
		
		' HelpItem is built from the type's defaults rather than InitializeMyCommandItem, and its
		' switch names the command before /?.
		HelpItem.Index = i
		HelpItem.DisplayName = "Help"
		HelpItem.Switch = "/sitename /?"
		HelpItem.ExecuteOnDBLClick = True
		HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
		HelpItem.IsHelpItem = True
		HelpItem.SyntaxPosition = CurSyntaxPosition
		
		ReDim Preserve ItemColl.Item(i)
		ItemColl.Item(i) = HelpItem
		
		' Two entries leave i at 1, so Count is 2.
		ItemColl.Count = i + 1
		
		InitializeDFSUtilBasicSiteNameData = ItemColl
		
	End Function
	
End Module
