' Builds and returns a new two-entry leaf collection for the Dump command: an output-file text
' field and a help entry. InitializeNetshAAAAData stores the result as the Dump item's
' SubCommandsCollection, so this function never writes to the global tree itself.
Option Strict Off
Option Explicit On

Module Netsh_AAAA_Dump
	''''''''''''''''''''''''''''''''''''''''''''''''''''
	'Initializes data for Netsh AAAA Dump
	''''''''''''''''''''''''''''''''''''''''''''''''''''
	Public Function InitializeNetshAAAADumpData() As MyCommandItemCollection
		
		InitializeNetshAAAADumpData.Count = 2
		' Count is set first so that the upper bound Count - 1 = 1 yields exactly the two slots
		' filled below.
		ReDim InitializeNetshAAAADumpData.Item(InitializeNetshAAAADumpData.Count - 1)
		InitializeNetshAAAADumpData.ExtractDataOfSelectedItemOnly = False
		InitializeNetshAAAADumpData.IsEndOfBranch = True
		InitializeNetshAAAADumpData.CurrentlySelectedItemIndex = -1
		InitializeNetshAAAADumpData.ParentName = "Netsh AAAA Dump"
		
		Dim mi As MyCommandItem
		
		mi.Index = 0
		mi.DisplayName = "Output To File"
		mi.Switch = "> "
		mi.InputControlType = InputControlTypeEnum.TextBox
		mi.BrowseDialogType = BrowseDialogTypeStruct.FileSave
		mi.AutoQuote = True
		mi.ConcatenateTextValueToPrevText = True
		mi.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
		mi.SyntaxPosition = 7
		' Each entry goes into the slot named by its own Index, which keeps Index equal to its
		' array position.
		InitializeNetshAAAADumpData.Item(mi.Index) = mi
		
		Dim mhi As MyCommandItem
		
		mhi.Index = 1
		mhi.DisplayName = "Help"
		mhi.Switch = "/?"
		mhi.ExecuteOnDBLClick = True
		mhi.PermanentBgColor = globalHelpItemBackgroundColoR_
		mhi.IsHelpItem = True
		mhi.SyntaxPosition = 8
		InitializeNetshAAAADumpData.Item(mhi.Index) = mhi
		
	End Function
End Module
