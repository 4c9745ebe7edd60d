' Builds the leaf option list for change user: one operation combo offering three mode values,
' followed by a Help item. It numbers its items like the other leaf lists. It raises
' globalNextSyntaxPosition_ by one and gives each item the next position along. The combo here
' sets IsRequired, which the operation combo in the port list does not.
Option Strict Off
Option Explicit On


Module Change_User
	
	Public Function InitializeChangeUserData() As MyCommandItemCollection
		Dim ChangeUserData As MyCommandItemCollection
		Dim currComItem As MyCommandItem
		Dim currCount, CurrentItemPosition As Integer
		
		ChangeUserData.ExtractDataOfSelectedItemOnly = False
		ChangeUserData.IsEndOfBranch = True
		ChangeUserData.CurrentlySelectedItemIndex = -1
		currComItem = Nothing
		currCount = -1
		globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1 '                             Item syntax position
		CurrentItemPosition = globalNextSyntaxPosition_

        ' operation
        currCount = currCount + 1 '                Current item's command index
        ' With the counter raised to 7, the combo takes position 8 and Help takes position 9.
        CurrentItemPosition = CurrentItemPosition + 1 'Current item's position in Comspec string
		currComItem = InitializeMyCommandItem()
		currComItem.Index = currCount
		currComItem.DisplayName = "operation"
		currComItem.InputControlType = InputControlTypeEnum.ComboBox
		currComItem.IsRequired = True
        currComItem.ForceTextValueColorToSwitchColor = True
		' Same combo numbering as the port list: one (True, True) call, then one (False, False)
		' call per entry, in listed order.
		Call IncrementComboIndex(True, True)
		' The entry value strings are "/execute", "/install" and "/query".
		Call SetComboBoxData(currComItem.ComboBoxItems, "Enable .ini file mapping to the home directory", "/execute", IncrementComboIndex(False, False))
		Call SetComboBoxData(currComItem.ComboBoxItems, "Disable .ini file mapping to the home directory", "/install", IncrementComboIndex(False, False))
		Call SetComboBoxData(currComItem.ComboBoxItems, "Display the current setting for .ini file mapping", "/query", IncrementComboIndex(False, False))
        currComItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currComItem.SyntaxPosition = CurrentItemPosition
        ReDim Preserve ChangeUserData.Item(currCount)
		ChangeUserData.Item(currCount) = currComItem
		' Help is built directly rather than through InitializeMyCommandItem, so any field not set
		' keeps its default.
		Dim helpItem As MyCommandItem
		currCount = currCount + 1 '                Current object's item index
		CurrentItemPosition = CurrentItemPosition + 1 '                Current object's position in Comspec string
        helpItem.Index = currCount
		helpItem.DisplayName = "Help"
		helpItem.Switch = "/?"
		helpItem.ExecuteOnDBLClick = True
		helpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
		helpItem.IsHelpItem = True
		helpItem.SyntaxPosition = CurrentItemPosition
		ReDim Preserve ChangeUserData.Item(currCount)
		ChangeUserData.Item(currCount) = helpItem
		
        ' Two items, so Count is 2.
        ChangeUserData.Count = currCount + 1
		
		InitializeChangeUserData = ChangeUserData
	End Function
End Module
