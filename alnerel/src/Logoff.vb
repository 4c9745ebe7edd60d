' Builds the leaf option list for logoff: a session text box, a /server: text box, a /v check box
' and a Help item. None of these sets IsRequired. Array indices count from 0, and positions count
' up from one past the raised globalNextSyntaxPosition_. Both are advanced together before each
' item is stored. The shared counter is not moved again after its first raise, so the positions
' used here are not reflected in it.
Option Strict Off
Option Explicit On


Module Logoff
	
	Public Function InitializeLogoffData() As MyCommandItemCollection
		Dim LogoffData As MyCommandItemCollection
		Dim currComItem As MyCommandItem
		Dim currCount, CurrentItemPosition As Integer
		
		LogoffData.ExtractDataOfSelectedItemOnly = False
		LogoffData.IsEndOfBranch = True
		LogoffData.CurrentlySelectedItemIndex = -1
		currComItem = Nothing
		currCount = -1
		globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1 '                             Item syntax position
		CurrentItemPosition = globalNextSyntaxPosition_


        ' Session ID/Session Name
        currCount = currCount + 1 '                Current item's command index
        ' Pre-incremented. With the counter raised to 12, the four items take positions 13 through
        ' 16.
        CurrentItemPosition = CurrentItemPosition + 1 '                Current item's position in Comspec string
		currComItem = InitializeMyCommandItem()
		currComItem.Index = currCount
		' This is the only item in the list with no Switch, so only its value has anything to
		' contribute.
		currComItem.DisplayName = "Session ID/Session Name"
		currComItem.InputControlType = InputControlTypeEnum.TextBox
        currComItem.AutoQuote = True
        currComItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currComItem.SyntaxPosition = CurrentItemPosition
        ReDim Preserve LogoffData.Item(currCount)
        LogoffData.Item(currCount) = currComItem

        ' terminal server
        currCount = currCount + 1 '                Current item's command index
        CurrentItemPosition = CurrentItemPosition + 1 '                Current item's position in Comspec string
        currComItem = InitializeMyCommandItem()
		currComItem.Index = currCount
		currComItem.DisplayName = "terminal server"
		currComItem.Switch = "/server:"
		currComItem.InputControlType = InputControlTypeEnum.TextBox
        currComItem.AutoQuote = True
		' This flag is set on every item in these lists whose switch ends in a colon, such as
		' /server:, /time:, /v:, /w: and /h:.
		currComItem.ConcatenateTextValueToPrevText = True
        currComItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currComItem.SyntaxPosition = CurrentItemPosition
        ReDim Preserve LogoffData.Item(currCount)
        LogoffData.Item(currCount) = currComItem
		
		
		' /V
        currCount = currCount + 1 '                Current item's command index
        CurrentItemPosition = CurrentItemPosition + 1 '                Current item's position in Comspec string
        currComItem = InitializeMyCommandItem()
		currComItem.Index = currCount
		currComItem.DisplayName = "Display information about actions being performed"
		currComItem.Switch = "/v"
		' The check box sets only a switch and a display name, with no AutoQuote.
		currComItem.InputControlType = InputControlTypeEnum.CheckBox
        currComItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currComItem.SyntaxPosition = CurrentItemPosition
        ReDim Preserve LogoffData.Item(currCount)
        LogoffData.Item(currCount) = currComItem

        ' Help
		Dim helpItem As MyCommandItem
		' Help is filled field by field without InitializeMyCommandItem, so anything not set keeps
		' its default value.
		currCount = currCount + 1 '                Current object's item index
		CurrentItemPosition = CurrentItemPosition + 1 '                Current object's position in Comspec string
        helpItem.Index = currCount
		helpItem.DisplayName = "Help"
		helpItem.Switch = "/?"
		helpItem.ExecuteOnDBLClick = True
		helpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
		helpItem.IsHelpItem = True
		helpItem.SyntaxPosition = CurrentItemPosition
		ReDim Preserve LogoffData.Item(currCount)
		LogoffData.Item(currCount) = helpItem
		
		' Four items, indices 0 to 3, so Count is 4.
		LogoffData.Count = currCount + 1
		
		InitializeLogoffData = LogoffData
	End Function
End Module
