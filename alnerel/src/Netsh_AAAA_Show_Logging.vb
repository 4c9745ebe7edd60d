' Builds and returns a new two-entry leaf collection for the Show Logging command: an output-file
' field and a help entry. It has the same layout as the other show leaves, and ParentName is the
' only value that differs.
Option Strict Off
Option Explicit On

Module Netsh_AAAA_Show_Logging
	''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	' Initializes data for Netsh AAAA Show Logging
	''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	Public Function InitializeNetshAAAAShowLoggingData() As MyCommandItemCollection
		
		InitializeNetshAAAAShowLoggingData.Count = 2
		' The ReDim bound comes from Count, so the array holds Count = 2 slots, indexed 0 and 1.
		ReDim InitializeNetshAAAAShowLoggingData.Item(InitializeNetshAAAAShowLoggingData.Count - 1)
		InitializeNetshAAAAShowLoggingData.ExtractDataOfSelectedItemOnly = False
		InitializeNetshAAAAShowLoggingData.IsEndOfBranch = True
		InitializeNetshAAAAShowLoggingData.CurrentlySelectedItemIndex = -1
		InitializeNetshAAAAShowLoggingData.ParentName = "Netsh AAAA Show Logging"
		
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
		InitializeNetshAAAAShowLoggingData.Item(mi.Index) = mi
		
		Dim mhi As MyCommandItem
		
		mhi.Index = 1
		mhi.DisplayName = "Help"
		mhi.Switch = "/?"
		mhi.ExecuteOnDBLClick = True
		mhi.PermanentBgColor = globalHelpItemBackgroundColoR_
		mhi.IsHelpItem = True
		mhi.SyntaxPosition = 8
		' Storing by mhi.Index puts help in slot 1, after the output entry in slot 0.
		InitializeNetshAAAAShowLoggingData.Item(mhi.Index) = mhi
		
	End Function
End Module
