' Builds the leaf option list for change port: an operation combo, two required text boxes tied to
' particular operation values, and a trailing Help item. Array indices count from 0, and syntax
' positions count up from the shared globalNextSyntaxPosition_. That counter is raised by one on
' entry and is not written back afterwards. The collection is flagged as an end of branch, and
' Change.vb attaches it under its port entry.
Option Strict Off
Option Explicit On


Module Change_Port
	
	Public Function InitializeChangePortData() As MyCommandItemCollection
		Dim ChangePortData As MyCommandItemCollection
		Dim currComItem As MyCommandItem
		Dim currCount, CurrentItemPosition As Integer
		
		ChangePortData.ExtractDataOfSelectedItemOnly = False
		ChangePortData.IsEndOfBranch = True
		ChangePortData.CurrentlySelectedItemIndex = -1
		currComItem = Nothing
		currCount = -1
		' The counter is raised only once for the whole list, however many items follow.
		globalNextSyntaxPosition_ = globalNextSyntaxPosition_ + 1 '                             Item syntax position
		CurrentItemPosition = globalNextSyntaxPosition_

        ' operation
        currCount = currCount + 1 '                Current item's command index
        ' Positions are pre-incremented. With the counter raised to 7, the four items take
        ' positions 8, 9, 10 and 11.
        CurrentItemPosition = CurrentItemPosition + 1 'Current item's position in Comspec string
		currComItem = InitializeMyCommandItem()
		currComItem.Index = currCount
		currComItem.DisplayName = "operation"
		currComItem.InputControlType = InputControlTypeEnum.ComboBox
        currComItem.ForceTextValueColorToSwitchColor = True
		' The combo index counter is called with (True, True) before any entry is added. Each
		' entry's index argument then comes from its own (False, False) call, made in the order
		' the entries are listed.
		Call IncrementComboIndex(True, True)
		' The three entries pair a description with the value strings "port", "port /d" and "port
		' /query".
		Call SetComboBoxData(currComItem.ComboBoxItems, "Map COM PortX to PortY", "port", IncrementComboIndex(False, False))
		Call SetComboBoxData(currComItem.ComboBoxItems, "Delete the mapping for COM Port", "port /d", IncrementComboIndex(False, False))
		Call SetComboBoxData(currComItem.ComboBoxItems, "Display current port mappings", "port /query", IncrementComboIndex(False, False))
        currComItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
		currComItem.SyntaxPosition = CurrentItemPosition
		ReDim Preserve ChangePortData.Item(currCount)
		ChangePortData.Item(currCount) = currComItem
		
		
		' COM Ports to map (PortX=PortY)
		currCount = currCount + 1 '                Current item's command index
		CurrentItemPosition = CurrentItemPosition + 1 'Current item's position in Comspec string
		currComItem = InitializeMyCommandItem()
		currComItem.Index = currCount
		currComItem.DisplayName = "COM Ports to map (PortX=PortY)"
        ' This policy string begins with "port", the value of the first combo entry. The COM Port
        ' item below uses "port /d", the second entry's value, and neither item names "port
        ' /query".
        currComItem.DependencyPolicies = "port^13~24"
        currComItem.InputControlType = InputControlTypeEnum.TextBox
        currComItem.IsRequired = True
        ' Both port text boxes are required and auto-quoted, and they share the group 1 background
        ' with the combo.
        currComItem.AutoQuote = True
        currComItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currComItem.SyntaxPosition = CurrentItemPosition
        ReDim Preserve ChangePortData.Item(currCount)
        ChangePortData.Item(currCount) = currComItem
		
		
		' COM Port
		currCount = currCount + 1 '                Current item's command index
		CurrentItemPosition = CurrentItemPosition + 1 '                Current item's position in Comspec string
		currComItem = InitializeMyCommandItem()
		currComItem.Index = currCount
		currComItem.DisplayName = "COM Port"
        currComItem.DependencyPolicies = "port /d^13~24"
        currComItem.InputControlType = InputControlTypeEnum.TextBox
        currComItem.IsRequired = True
        currComItem.AutoQuote = True
        currComItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        currComItem.SyntaxPosition = CurrentItemPosition
        ReDim Preserve ChangePortData.Item(currCount)
		ChangePortData.Item(currCount) = currComItem
		
		' Help is filled field by field without InitializeMyCommandItem, so any field not set
		' below keeps its type's default value.
		Dim helpItem As MyCommandItem
		currCount = currCount + 1 '                Current object's item index
		CurrentItemPosition = CurrentItemPosition + 1 '                Current object's position in Comspec string
        helpItem.Index = currCount
		helpItem.DisplayName = "Help"
		helpItem.Switch = "/?"
		helpItem.ExecuteOnDBLClick = True
		' Help takes its own background colour rather than the group 1 colour.
		helpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
		helpItem.IsHelpItem = True
		helpItem.SyntaxPosition = CurrentItemPosition
		ReDim Preserve ChangePortData.Item(currCount)
		ChangePortData.Item(currCount) = helpItem
		
		' Count is one past the last index, so 4 items.
		ChangePortData.Count = currCount + 1
		
		InitializeChangePortData = ChangePortData
	End Function
End Module
