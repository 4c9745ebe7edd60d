' Builds the leaf option list for the name space branch: the shared DFS name switch, a required
' import file with a file-open dialog, and a required choice of compare, merge or set. A verbose
' check box and a help entry follow. The first entry takes globalNextSyntaxPosition_ unchanged and
' each later one adds 1, so a base of 3 yields positions 3 through 7 for the five entries.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic
Imports System


Module DFSUtil_Basic_Import_NameSpace
	
	Public Function InietializeDFSUtilBasicImportNameSpaceData() As MyCommandItemCollection
		
		Dim ItemColl As MyCommandItemCollection
		ItemColl.ExtractDataOfSelectedItemOnly = False
		ItemColl.IsEndOfBranch = True
		ItemColl.CurrentlySelectedItemIndex = -1
		
		Dim Item As MyCommandItem
		Dim i, CurSyntaxPosition As Integer
		
		i = -1
		CurSyntaxPosition = globalNextSyntaxPosition_
		
		'1=switch
		i = i + 1
		
		' The shared switch is copied, then given this list's index and the base position. That
		' base is the same raised value InietializeDFSUtilBasicImportData gives the Name space
		' entry that owns this branch.
		ReDim Preserve ItemColl.Item(i)
		ItemColl.Item(i) = InitializeDFSUtilDFSNameSharedSwitchData
		ItemColl.Item(i).Index = i
		ItemColl.Item(i).SyntaxPosition = CurSyntaxPosition
		
		
		'2 import file
		Item = InitializeMyCommandItem
		
		i = i + 1
		CurSyntaxPosition = CurSyntaxPosition + 1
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
		Item.DisplayName = "Compare / Set / Merge"
		Item.IsRequired = True
		Item.ForceTextValueColorToSwitchColor = True
		Item.InputControlType = InputControlTypeEnum.ComboBox
		
		' Three choices need upper bound 2, so Count and the ReDim bound must change together when
		' a choice is added or removed.
		Item.ComboBoxItems.Count = 3
		ReDim Item.ComboBoxItems.Item(2)
		Item.ComboBoxItems.Item(0).DisplayName = "Compare the namespace with import file dfs information."
		Item.ComboBoxItems.Item(0).Switch = "/compare"
		
		Item.ComboBoxItems.Item(1).DisplayName = "Merge the namespace with information in the import file."
		Item.ComboBoxItems.Item(1).Switch = "/merge"
		
		Item.ComboBoxItems.Item(2).DisplayName = "Set the import file dfs information in the namespace."
		Item.ComboBoxItems.Item(2).Switch = "/set"
		
		Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
		Item.SyntaxPosition = CurSyntaxPosition
		ReDim Preserve ItemColl.Item(i)
		ItemColl.Item(i) = Item
		
		'4= VERBOSE Checkbox
		Item = InitializeMyCommandItem
		' Verbose sets no IsRequired flag, unlike the three entries before it.
		i = i + 1
		
		CurSyntaxPosition = CurSyntaxPosition + 1
		Item.Index = i
		Item.DisplayName = "Verbose"
		Item.Switch = "/verbose"
		Item.InputControlType = InputControlTypeEnum.CheckBox
		Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
		Item.SyntaxPosition = CurSyntaxPosition
		ReDim Preserve ItemColl.Item(i)
		ItemColl.Item(i) = Item
		
		'5=add the help
		Dim HelpItem As MyCommandItem
		i = i + 1
		CurSyntaxPosition = CurSyntaxPosition + 1
		
		HelpItem.Index = i
		HelpItem.DisplayName = "Help"
		' The help switch matches the one in the blob size branch.
		HelpItem.Switch = "/import /?"
		HelpItem.ExecuteOnDBLClick = True
		HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
		HelpItem.IsHelpItem = True
		HelpItem.SyntaxPosition = CurSyntaxPosition
		
		ReDim Preserve ItemColl.Item(i)
		ItemColl.Item(i) = HelpItem
		
		ItemColl.Count = i + 1
		
		InietializeDFSUtilBasicImportNameSpaceData = ItemColl
		
	End Function
End Module
