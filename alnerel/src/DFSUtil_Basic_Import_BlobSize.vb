' Builds the leaf option list for the blob size branch: a required import file text box with a
' file-open browse dialog, a required check box that starts checked, and a help entry. The first
' entry takes globalNextSyntaxPosition_ itself and each later one adds 1, so a base of 7 gives
' positions 7, 8 and 9.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic
Imports System

Module DFSUtil_Basic_Import_BlobSize
	
	Public Function InietializeDFSUtilBasicImportBlobSizeData() As MyCommandItemCollection
		
		Dim ItemColl As MyCommandItemCollection
		ItemColl.ExtractDataOfSelectedItemOnly = False
		ItemColl.IsEndOfBranch = True
		ItemColl.CurrentlySelectedItemIndex = -1
		
		
		Dim Item As MyCommandItem
		Dim i, CurSyntaxPosition As Integer
		
		i = -1
		CurSyntaxPosition = globalNextSyntaxPosition_
		
		'1=import file item
		Item = InitializeMyCommandItem
		' There is no position increment before this entry, so when called from
		' InietializeDFSUtilBasicImportData it shares the raised position given to the Blob size
		' entry that owns this branch.
		i = i + 1
		
		Item.Index = i
		Item.DisplayName = "Import File"
		Item.Switch = "/import:"
		Item.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
		Item.IsRequired = True
		Item.InputControlType = InputControlTypeEnum.TextBox
		Item.AutoQuote = True
		Item.ConcatenateTextValueToPrevText = True
		Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
		Item.SyntaxPosition = CurSyntaxPosition
		ReDim Preserve ItemColl.Item(i)
		ItemColl.Item(i) = Item
		
		
		Item = InitializeMyCommandItem
		i = i + 1
		CurSyntaxPosition = CurSyntaxPosition + 1
		Item.Index = i
		Item.DisplayName = "Blob Size"
		Item.Switch = "/blobsize"
		Item.IsRequired = True
		Item.InputControlType = InputControlTypeEnum.CheckBox
		' Both checked flags are set True, so the switch begins checked.
		Item.IsCheckedInListview = True
		Item.IsChecked = True
		Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
		Item.SyntaxPosition = CurSyntaxPosition
		ReDim Preserve ItemColl.Item(i)
		ItemColl.Item(i) = Item
		
		'3=add the help
		Dim HelpItem As MyCommandItem
		i = i + 1
		CurSyntaxPosition = CurSyntaxPosition + 1
		
		HelpItem.Index = i
		HelpItem.DisplayName = "Help"
		HelpItem.Switch = "/import /?"
		HelpItem.ExecuteOnDBLClick = True
		HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
		HelpItem.IsHelpItem = True
		HelpItem.SyntaxPosition = CurSyntaxPosition
		
		ReDim Preserve ItemColl.Item(i)
		ItemColl.Item(i) = HelpItem
		
		ItemColl.Count = i + 1
		
		InietializeDFSUtilBasicImportBlobSizeData = ItemColl
		
	End Function
	
End Module
