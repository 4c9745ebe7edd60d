' Builds the leaf option list for a Remote Desktop connection. It covers a .rdp connection file,
' the remote computer, window width and height, and check boxes for admin session, full screen,
' public mode and span. Items are indexed from 0 and positioned from one past the raised
' globalNextSyntaxPosition_, with both advanced together before each item is stored. None of the
' eight items sets IsRequired, and the list ends with the /span check box.
Option Strict Off
Option Explicit On


Module Mstsc_Connect

    Public Function InitializeMstscConnectData() As MyCommandItemCollection
        Dim MstscConnectData As MyCommandItemCollection
        Dim currComItem As MyCommandItem
        Dim currCount, CurrentItemPosition As Integer

        MstscConnectData.ExtractDataOfSelectedItemOnly = False
		MstscConnectData.IsEndOfBranch = True
		MstscConnectData.CurrentlySelectedItemIndex = - 1
		currComItem = Nothing
		currCount = - 1
		' Raised once for the whole list. The item positions after it are not written back to the
		' shared counter.
		globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1 '                             Item syntax position
		CurrentItemPosition = globalNextSyntaxPosition_
		
		'Connection file
        currCount = currCount + 1 '                Current item's command index
        ' With the counter raised to 3, the eight items take positions 4 through 11.
        CurrentItemPosition = CurrentItemPosition + 1 '                Current item's position in Comspec string
        currComItem = InitializeMyCommandItem()
        currComItem.Index = currCount
		' The connection file is the only item in this list without a Switch.
		currComItem.DisplayName = "Connection File"
		currComItem.InputControlType = InputControlTypeEnum.TextBox
		currComItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        currComItem.AutoQuote = True
		' The filter uses the standard file-dialog form of description|pattern, so the browse
		' dialog offers only *.rdp files.
		currComItem.FileFilterString = "Remote Desktop Protocol files(*.rdp)|*.rdp"
        currComItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currComItem.SyntaxPosition = CurrentItemPosition
        ReDim Preserve MstscConnectData.Item(currCount)
        MstscConnectData.Item(currCount) = currComItem

		'/V
        currCount = currCount + 1 '                Current item's command index
        CurrentItemPosition = CurrentItemPosition + 1 '                Current item's position in Comspec string
        currComItem = InitializeMyCommandItem()
        currComItem.Index = currCount
		currComItem.DisplayName = "remote computer/server"
		' The three colon switches /v:, /w: and /h: are the items that set both AutoQuote and
		' ConcatenateTextValueToPrevText. The check boxes set neither.
		currComItem.Switch = "/v:"
		currComItem.InputControlType = InputControlTypeEnum.TextBox
		currComItem.AutoQuote = True
		currComItem.ConcatenateTextValueToPrevText = True
        currComItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currComItem.SyntaxPosition = CurrentItemPosition
        ReDim Preserve MstscConnectData.Item(currCount)
        MstscConnectData.Item(currCount) = currComItem

		'/admin
        currCount = currCount + 1 '                Current item's command index
        CurrentItemPosition = CurrentItemPosition + 1 '                Current item's position in Comspec string
        currComItem = InitializeMyCommandItem()
        currComItem.Index = currCount
		currComItem.DisplayName = "Connect to server administration session"
		' The check boxes /admin, /f, /public and /span each set only a switch, a display name and
		' the shared colour and position fields.
		currComItem.Switch = "/admin"
		currComItem.InputControlType = InputControlTypeEnum.CheckBox
        currComItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currComItem.SyntaxPosition = CurrentItemPosition
        ReDim Preserve MstscConnectData.Item(currCount)
        MstscConnectData.Item(currCount) = currComItem


		'/F
        currCount = currCount + 1 '                Current item's command index
        CurrentItemPosition = CurrentItemPosition + 1 '                Current item's position in Comspec string
        currComItem = InitializeMyCommandItem()
        currComItem.Index = currCount
		currComItem.DisplayName = "Start the Connection in full- screen mode"
		currComItem.Switch = "/f"
		currComItem.InputControlType = InputControlTypeEnum.CheckBox
        currComItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currComItem.SyntaxPosition = CurrentItemPosition
        ReDim Preserve MstscConnectData.Item(currCount)
        MstscConnectData.Item(currCount) = currComItem

		'/w
        currCount = currCount + 1 '                Current item's command index
        CurrentItemPosition = CurrentItemPosition + 1 '                Current item's position in Comspec string
        currComItem = InitializeMyCommandItem()
        currComItem.Index = currCount
		currComItem.DisplayName = "width of Remote Desktop window"
		' Width and height are separate text boxes at consecutive positions, each with its own
		' colon switch.
		currComItem.Switch = "/w:"
		currComItem.InputControlType = InputControlTypeEnum.TextBox
		currComItem.AutoQuote = True
		currComItem.ConcatenateTextValueToPrevText = True
        currComItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currComItem.SyntaxPosition = CurrentItemPosition
        ReDim Preserve MstscConnectData.Item(currCount)
        MstscConnectData.Item(currCount) = currComItem

		'/h
        currCount = currCount + 1 '                Current item's command index
        CurrentItemPosition = CurrentItemPosition + 1 '                Current item's position in Comspec string
        currComItem = InitializeMyCommandItem()
        currComItem.Index = currCount
		currComItem.DisplayName = "height of Remote Desktop window"
		currComItem.Switch = "/h:"
		currComItem.InputControlType = InputControlTypeEnum.TextBox
		currComItem.AutoQuote = True
		currComItem.ConcatenateTextValueToPrevText = True
        currComItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currComItem.SyntaxPosition = CurrentItemPosition
        ReDim Preserve MstscConnectData.Item(currCount)
        MstscConnectData.Item(currCount) = currComItem

		'/public
        currCount = currCount + 1 '                Current item's command index
        CurrentItemPosition = CurrentItemPosition + 1 '                Current item's position in Comspec string
        currComItem = InitializeMyCommandItem()
        currComItem.Index = currCount
		currComItem.DisplayName = "Run in public mode ( passwords and bitmaps are not cached)"
		currComItem.Switch = "/public"
		currComItem.InputControlType = InputControlTypeEnum.CheckBox
        currComItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currComItem.SyntaxPosition = CurrentItemPosition
        ReDim Preserve MstscConnectData.Item(currCount)
        MstscConnectData.Item(currCount) = currComItem


		'/span
        currCount = currCount + 1 '                Current item's command index
        CurrentItemPosition = CurrentItemPosition + 1 '                Current item's position in Comspec string
        currComItem = InitializeMyCommandItem()
        currComItem.Index = currCount
		currComItem.DisplayName = "Match the Remote Desktop width and height with the local virtual desktop"
		' This is the last item stored, at index 7.
		currComItem.Switch = "/span"
		currComItem.InputControlType = InputControlTypeEnum.CheckBox
        currComItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currComItem.SyntaxPosition = CurrentItemPosition
        ReDim Preserve MstscConnectData.Item(currCount)
		MstscConnectData.Item(currCount) = currComItem
		
		
		
		' Eight items, indices 0 to 7, so Count is 8.
		MstscConnectData.Count = currCount + 1
		
        InitializeMstscConnectData = MstscConnectData
    End Function
End Module
