Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic
Imports System


Module DFSUtil_Basic_Export
	
	''' <summary>
	''' Builds the option list for exporting: DFS name, export file, verbose and help. The name
	''' switch uses the starting position P unchanged, so with P = 5 the items sit at 5, 6, 7
	''' and 8.
	''' </summary>
	Public Function InitializeDFSUtilBasicExportData() As MyCommandItemCollection
		
		Dim ItemColl As MyCommandItemCollection
		ItemColl.ExtractDataOfSelectedItemOnly = False
		ItemColl.IsEndOfBranch = True
		ItemColl.CurrentlySelectedItemIndex = -1
		
		Dim Item As MyCommandItem
		Dim i, CurSyntaxPosition As Integer
		
		i = -1
		' Only read here, never written, so the caller's globalNextSyntaxPosition_ is unchanged
		' when this returns.
		CurSyntaxPosition = globalNextSyntaxPosition_
		
		'sub commands
		'1=switch
		i = i + 1
		' No position step comes before this first item, which is what keeps the name switch at
		' the starting position.
		ReDim Preserve ItemColl.Item(i)
		ItemColl.Item(i) = InitializeDFSUtilDFSNameSharedSwitchData
		ItemColl.Item(i).Index = i
		ItemColl.Item(i).SyntaxPosition = CurSyntaxPosition
		
		'2=export file item
		Item = InitializeMyCommandItem
		
		i = i + 1
		CurSyntaxPosition = CurSyntaxPosition + 1
		Item.Index = i
		Item.DisplayName = "Export File"
		Item.Switch = "/export:"
		' The export path is picked with a save dialog, while the import lists use an open dialog.
		Item.BrowseDialogType = BrowseDialogTypeStruct.FileSave
		Item.IsRequired = True
		Item.InputControlType = InputControlTypeEnum.TextBox
		Item.AutoQuote = True
		Item.ConcatenateTextValueToPrevText = True
		Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
		Item.SyntaxPosition = CurSyntaxPosition
		ReDim Preserve ItemColl.Item(i)
		ItemColl.Item(i) = Item
		
		'3= VERBOSE Checkbox
		Item = InitializeMyCommandItem
		' Item was reset just above, so the export file's browse dialog, quoting and required flag
		' do not carry into the checkbox.
		i = i + 1
		
		CurSyntaxPosition = CurSyntaxPosition + 1
		Item.Index = i
		Item.DisplayName = "Verbose"
		Item.Switch = "/verbose"
		' Not marked required, so the verbose switch stays optional.
		Item.InputControlType = InputControlTypeEnum.CheckBox
		Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
		Item.SyntaxPosition = CurSyntaxPosition
		ReDim Preserve ItemColl.Item(i)
		ItemColl.Item(i) = Item
		
		'4=add the help
		Dim HelpItem As MyCommandItem
		i = i + 1
		CurSyntaxPosition = CurSyntaxPosition + 1
		
		' HelpItem is a new variable, not built by InitializeMyCommandItem, so any field left
		' unset keeps its default value.
		HelpItem.Index = i
		HelpItem.DisplayName = "Help"
		HelpItem.Switch = "/?"
		HelpItem.ExecuteOnDBLClick = True
		HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
		HelpItem.IsHelpItem = True
		HelpItem.SyntaxPosition = CurSyntaxPosition
		
		ReDim Preserve ItemColl.Item(i)
		ItemColl.Item(i) = HelpItem
		
		' Four items leave i at 3, giving a Count of 4.
		ItemColl.Count = i + 1
		
		InitializeDFSUtilBasicExportData = ItemColl
		
	End Function
End Module
