' Builds the leaf option list behind the /importroot: switch: the shared DFS name switch, a
' required master path text box, a required compare or mirror choice, a verbose check box and a
' help entry. Positions count up by 1 per entry from globalNextSyntaxPosition_, starting one above
' it and leaving the global unchanged. A base of 4 puts the five entries at 5 through 9. Index and
' position are set on every entry, so the array order and the syntax order agree.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic
Imports System

Module DFSUtil_Basic_ImportRoot
	
	Public Function InitializeDFSUtilBasicImportRootData() As MyCommandItemCollection
		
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
		CurSyntaxPosition = CurSyntaxPosition + 1
		
		ReDim Preserve ItemColl.Item(i)
		' The shared switch item is copied in first, then its Index and SyntaxPosition are
		' replaced with this list's values.
		ItemColl.Item(i) = InitializeDFSUtilDFSNameSharedSwitchData
		ItemColl.Item(i).Index = i
		ItemColl.Item(i).SyntaxPosition = CurSyntaxPosition
		
		'Master
		Item = InitializeMyCommandItem
		
		i = i + 1
		CurSyntaxPosition = CurSyntaxPosition + 1
		Item.Index = i
		Item.DisplayName = "Master DFS path"
		Item.Switch = "/importroot:"
		Item.IsRequired = True
		Item.InputControlType = InputControlTypeEnum.TextBox
		Item.AutoQuote = True
		Item.ConcatenateTextValueToPrevText = True
		Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
		Item.SyntaxPosition = CurSyntaxPosition
		ReDim Preserve ItemColl.Item(i)
		ItemColl.Item(i) = Item
		
		'Compare/Mirror combo box
		Item = InitializeMyCommandItem
		i = i + 1
		CurSyntaxPosition = CurSyntaxPosition + 1
		
		Item.Index = i
		Item.DisplayName = "Compare / Mirror"
		Item.IsRequired = True
		Item.ForceTextValueColorToSwitchColor = True
		Item.InputControlType = InputControlTypeEnum.ComboBox
		
		' Count must match the array length: ReDim to upper bound 1 gives two slots, 0 and 1,
		' matching Count = 2.
		Item.ComboBoxItems.Count = 2
		ReDim Item.ComboBoxItems.Item(1)
		Item.ComboBoxItems.Item(0).DisplayName = "Compare the namespace with master namespace."
		Item.ComboBoxItems.Item(0).Switch = "/compare"
		
		Item.ComboBoxItems.Item(1).DisplayName = "Replicate the information in the Master namespace to the one specified."
		Item.ComboBoxItems.Item(1).Switch = "/mirror"
		
		Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
		Item.SyntaxPosition = CurSyntaxPosition
		ReDim Preserve ItemColl.Item(i)
		ItemColl.Item(i) = Item
		
		'VERBOSE Checkbox
		Item = InitializeMyCommandItem
		i = i + 1
		CurSyntaxPosition = CurSyntaxPosition + 1
		
		Item.Index = i
		Item.DisplayName = "Verbose"
		Item.Switch = "/verbose"
		' Verbose sets no IsRequired flag, unlike the entries before it.
		Item.InputControlType = InputControlTypeEnum.CheckBox
		Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
		Item.SyntaxPosition = CurSyntaxPosition
		ReDim Preserve ItemColl.Item(i)
		ItemColl.Item(i) = Item
		
		'add the help
		Dim HelpItem As MyCommandItem
		i = i + 1
		CurSyntaxPosition = CurSyntaxPosition + 1
		
		HelpItem.Index = i
		HelpItem.DisplayName = "Help"
		' This help switch carries the command name, unlike the plain /? used by the server and
		' share lists.
		HelpItem.Switch = "/importroot /?"
		HelpItem.ExecuteOnDBLClick = True
		HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
		HelpItem.IsHelpItem = True
		HelpItem.SyntaxPosition = CurSyntaxPosition
		
		ReDim Preserve ItemColl.Item(i)
		ItemColl.Item(i) = HelpItem
		
		ItemColl.Count = i + 1
		
		InitializeDFSUtilBasicImportRootData = ItemColl
		
	End Function
End Module
