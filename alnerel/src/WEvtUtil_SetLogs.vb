' Builds the argument list for the set-log sub-command: a flat collection of seventeen input items
' ending with a help item. Each item describes one command-line option through its switch, input
' control, combo choices, dependency string and background colour. Every item except help starts
' from InitializeMyCommandItem, is filled in, then stored in the next slot of a growing array.
' Unlike the top-level menu, each item takes its own successive SyntaxPosition, starting one above
' the value the shared counter reaches after the single increment on entry. The collection is
' flagged as the end of a branch, with extraction not limited to the selected item.
Option Strict Off
Option Explicit On

Module WEvtUtil_SetLogs
	''' <summary>
	''' Slots 0 through 16 are filled in listed order, so slot number, Index and position order all
	''' agree.
	''' </summary>
	Function InitializeWEvtUtilSetLogsData() As MyCommandItemCollection
		Dim oItemsColl As MyCommandItemCollection
		
		Dim itemofSyntaxIndex As Integer
		Dim syntaxPosVal As Integer
		Dim oCurItemData As MyCommandItem
		' The shared counter is advanced only once here, and the per-item positions are never
		' written back. A caller entering with the counter at 4 leaves it at 5, while the items
		' occupy positions 6 through 22.
		alnerel.globalNextSyntaxPosition_ = alnerel.globalNextSyntaxPosition_ + 1
		
		With oItemsColl
			
			
			.ExtractDataOfSelectedItemOnly = False
			.IsEndOfBranch = True
			.CurrentlySelectedItemIndex = -1
			
			
			itemofSyntaxIndex = -1
			syntaxPosVal = alnerel.globalNextSyntaxPosition_
			
			
			itemofSyntaxIndex = itemofSyntaxIndex + 1
			' Each item advances the position before using it, so the first item sits one above
			' the base. In the example, base 5 gives log name position 6.
			syntaxPosVal = syntaxPosVal + 1
			
			' Reassigning oCurItemData from InitializeMyCommandItem before each item keeps fields
			' set on the previous item, such as ComboBoxItems or DependencyPolicies, from carrying
			' into the next one.
			oCurItemData = InitializeMyCommandItem()
			oCurItemData.Index = itemofSyntaxIndex
			oCurItemData.DisplayName = "log name"
			' Log name is the only item without a Switch and the only one marked IsRequired. It is
			' also the only item besides help without ConcatenateTextValueToPrevText.
			oCurItemData.DependencyPolicies = "/c:^14~0"
			oCurItemData.InputControlType = InputControlTypeEnum.TextBox
			oCurItemData.IsRequired = True
			oCurItemData.AutoQuote = True
			oCurItemData.PermanentBgColor = alnerel.globalItemGroup_1_BackgroundColoR_
			oCurItemData.SyntaxPosition = syntaxPosVal
			ReDim Preserve .Item(itemofSyntaxIndex)
			.Item(itemofSyntaxIndex) = oCurItemData
			
			' From here on, the fresh item is created before the index increment, unlike the first
			' item. The result is the same, because Index is assigned only after the increment.
			oCurItemData = InitializeMyCommandItem()
			itemofSyntaxIndex = itemofSyntaxIndex + 1
			syntaxPosVal = syntaxPosVal + 1
			oCurItemData.Index = itemofSyntaxIndex
			oCurItemData.DisplayName = "Enable / disable"
			oCurItemData.Switch = "/e:"
			oCurItemData.InputControlType = InputControlTypeEnum.TextAndComboBox
			' Every combo here uses the same pattern. One IncrementComboIndex(True, True) call
			' comes before its entries. Each SetComboBoxData call then takes its index from
			' IncrementComboIndex(False, False), evaluated as an argument in the order the entries
			' are listed.
			IncrementComboIndex(True, True)
			SetComboBoxData(oCurItemData.ComboBoxItems, "true", "true", IncrementComboIndex(False, False))
			SetComboBoxData(oCurItemData.ComboBoxItems, "false", "false", IncrementComboIndex(False, False))
			' ConcatenateTextValueToPrevText is set True on every item from here to the Unicode
			' item.
			oCurItemData.ConcatenateTextValueToPrevText = True
			oCurItemData.PermanentBgColor = alnerel.globalItemGroup_1_BackgroundColoR_
			oCurItemData.SyntaxPosition = syntaxPosVal
			ReDim Preserve .Item(itemofSyntaxIndex)
			.Item(itemofSyntaxIndex) = oCurItemData
			
			oCurItemData = InitializeMyCommandItem()
			itemofSyntaxIndex = itemofSyntaxIndex + 1
			syntaxPosVal = syntaxPosVal + 1
			oCurItemData.Index = itemofSyntaxIndex
			oCurItemData.DisplayName = "Log isolation mode"
			oCurItemData.Switch = "/i:"
			oCurItemData.InputControlType = InputControlTypeEnum.TextAndComboBox
			IncrementComboIndex(True, True)
			SetComboBoxData(oCurItemData.ComboBoxItems, "system", "system", IncrementComboIndex(False, False))
			SetComboBoxData(oCurItemData.ComboBoxItems, "application", "application", IncrementComboIndex(False, False))
			' The "custom" entry added here is the value the access-permission item's policy
			' string refers to by text.
			SetComboBoxData(oCurItemData.ComboBoxItems, "custom", "custom", IncrementComboIndex(False, False))
			oCurItemData.ConcatenateTextValueToPrevText = True
			oCurItemData.PermanentBgColor = alnerel.globalItemGroup_1_BackgroundColoR_
			oCurItemData.SyntaxPosition = syntaxPosVal
			ReDim Preserve .Item(itemofSyntaxIndex)
			.Item(itemofSyntaxIndex) = oCurItemData
			
			oCurItemData = InitializeMyCommandItem()
			itemofSyntaxIndex = itemofSyntaxIndex + 1
			syntaxPosVal = syntaxPosVal + 1
			oCurItemData.Index = itemofSyntaxIndex
			oCurItemData.DisplayName = "log file name"
			oCurItemData.Switch = "/lfn:"
			oCurItemData.InputControlType = InputControlTypeEnum.TextBox
			' Only two items open a FileOpen browse dialog, this one and the config file path.
			' Only the config file item narrows the dialog with a FileFilterString.
			oCurItemData.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
			oCurItemData.AutoQuote = True
			oCurItemData.ConcatenateTextValueToPrevText = True
			oCurItemData.PermanentBgColor = alnerel.globalItemGroup_1_BackgroundColoR_
			oCurItemData.SyntaxPosition = syntaxPosVal
			ReDim Preserve .Item(itemofSyntaxIndex)
			.Item(itemofSyntaxIndex) = oCurItemData
			
			oCurItemData = InitializeMyCommandItem()
			itemofSyntaxIndex = itemofSyntaxIndex + 1
			syntaxPosVal = syntaxPosVal + 1
			oCurItemData.Index = itemofSyntaxIndex
			oCurItemData.DisplayName = "retention mode"
			oCurItemData.Switch = "/rt:"
			oCurItemData.InputControlType = InputControlTypeEnum.TextAndComboBox
			IncrementComboIndex(True, True)
			SetComboBoxData(oCurItemData.ComboBoxItems, "true", "true", IncrementComboIndex(False, False))
			SetComboBoxData(oCurItemData.ComboBoxItems, "false", "false", IncrementComboIndex(False, False))
			oCurItemData.ConcatenateTextValueToPrevText = True
			oCurItemData.PermanentBgColor = alnerel.globalItemGroup_1_BackgroundColoR_
			oCurItemData.SyntaxPosition = syntaxPosVal
			ReDim Preserve .Item(itemofSyntaxIndex)
			.Item(itemofSyntaxIndex) = oCurItemData
			
			oCurItemData = InitializeMyCommandItem()
			itemofSyntaxIndex = itemofSyntaxIndex + 1
			syntaxPosVal = syntaxPosVal + 1
			oCurItemData.Index = itemofSyntaxIndex
			oCurItemData.DisplayName = "automatic backup"
			oCurItemData.Switch = "/ab:"
			oCurItemData.InputControlType = InputControlTypeEnum.TextAndComboBox
			IncrementComboIndex(True, True)
			SetComboBoxData(oCurItemData.ComboBoxItems, "true", "true", IncrementComboIndex(False, False))
			SetComboBoxData(oCurItemData.ComboBoxItems, "false", "false", IncrementComboIndex(False, False))
			oCurItemData.ConcatenateTextValueToPrevText = True
			oCurItemData.PermanentBgColor = alnerel.globalItemGroup_1_BackgroundColoR_
			oCurItemData.SyntaxPosition = syntaxPosVal
			ReDim Preserve .Item(itemofSyntaxIndex)
			.Item(itemofSyntaxIndex) = oCurItemData
			
			oCurItemData = InitializeMyCommandItem()
			itemofSyntaxIndex = itemofSyntaxIndex + 1
			syntaxPosVal = syntaxPosVal + 1
			oCurItemData.Index = itemofSyntaxIndex
			' The size is entered in a plain text box with AutoQuote. No numeric check is made on
			' it here.
			oCurItemData.DisplayName = "Maximum log size (bytes)"
			oCurItemData.Switch = "/ms:"
			oCurItemData.InputControlType = InputControlTypeEnum.TextBox
			oCurItemData.AutoQuote = True
			oCurItemData.ConcatenateTextValueToPrevText = True
			oCurItemData.PermanentBgColor = alnerel.globalItemGroup_1_BackgroundColoR_
			oCurItemData.SyntaxPosition = syntaxPosVal
			ReDim Preserve .Item(itemofSyntaxIndex)
			.Item(itemofSyntaxIndex) = oCurItemData
			
			oCurItemData = InitializeMyCommandItem()
			itemofSyntaxIndex = itemofSyntaxIndex + 1
			syntaxPosVal = syntaxPosVal + 1
			oCurItemData.Index = itemofSyntaxIndex
			oCurItemData.DisplayName = "log Level filter"
			oCurItemData.Switch = "/l:"
			oCurItemData.InputControlType = InputControlTypeEnum.TextBox
			oCurItemData.AutoQuote = True
			oCurItemData.ConcatenateTextValueToPrevText = True
			oCurItemData.PermanentBgColor = alnerel.globalItemGroup_1_BackgroundColoR_
			oCurItemData.SyntaxPosition = syntaxPosVal
			ReDim Preserve .Item(itemofSyntaxIndex)
			.Item(itemofSyntaxIndex) = oCurItemData
			
			oCurItemData = InitializeMyCommandItem()
			itemofSyntaxIndex = itemofSyntaxIndex + 1
			syntaxPosVal = syntaxPosVal + 1
			oCurItemData.Index = itemofSyntaxIndex
			oCurItemData.DisplayName = "Keywords filter"
			oCurItemData.Switch = "/k:"
			oCurItemData.InputControlType = InputControlTypeEnum.TextBox
			oCurItemData.AutoQuote = True
			oCurItemData.ConcatenateTextValueToPrevText = True
			oCurItemData.PermanentBgColor = alnerel.globalItemGroup_1_BackgroundColoR_
			oCurItemData.SyntaxPosition = syntaxPosVal
			ReDim Preserve .Item(itemofSyntaxIndex)
			.Item(itemofSyntaxIndex) = oCurItemData
			
			oCurItemData = InitializeMyCommandItem()
			itemofSyntaxIndex = itemofSyntaxIndex + 1
			syntaxPosVal = syntaxPosVal + 1
			oCurItemData.Index = itemofSyntaxIndex
			oCurItemData.DisplayName = "Access permission (SDDL)"
			oCurItemData.Switch = "/ca:"
			' This policy string begins with "/i:custom", which is the isolation item's switch
			' followed by its "custom" combo value. Changing either of those leaves this text as
			' written.
			oCurItemData.DependencyPolicies = "/i:custom^13~14"
			oCurItemData.InputControlType = InputControlTypeEnum.TextBox
			oCurItemData.AutoQuote = True
			oCurItemData.ConcatenateTextValueToPrevText = True
			oCurItemData.PermanentBgColor = alnerel.globalItemGroup_1_BackgroundColoR_
			oCurItemData.SyntaxPosition = syntaxPosVal
			ReDim Preserve .Item(itemofSyntaxIndex)
			.Item(itemofSyntaxIndex) = oCurItemData
			
			oCurItemData = InitializeMyCommandItem()
			itemofSyntaxIndex = itemofSyntaxIndex + 1
			syntaxPosVal = syntaxPosVal + 1
			oCurItemData.Index = itemofSyntaxIndex
			oCurItemData.DisplayName = "config file path"
			oCurItemData.Switch = "/c:"
			oCurItemData.InputControlType = InputControlTypeEnum.TextBox
			oCurItemData.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
			oCurItemData.AutoQuote = True
			' The filter string follows the standard file-dialog form of description, then "|",
			' then pattern, limiting the browse to .xml files.
			oCurItemData.FileFilterString = "XML files(*.xml)|*.xml"
			oCurItemData.ConcatenateTextValueToPrevText = True
			oCurItemData.PermanentBgColor = alnerel.globalItemGroup_1_BackgroundColoR_
			oCurItemData.SyntaxPosition = syntaxPosVal
			ReDim Preserve .Item(itemofSyntaxIndex)
			.Item(itemofSyntaxIndex) = oCurItemData
			
			oCurItemData = InitializeMyCommandItem()
			itemofSyntaxIndex = itemofSyntaxIndex + 1
			syntaxPosVal = syntaxPosVal + 1
			oCurItemData.Index = itemofSyntaxIndex
			oCurItemData.DisplayName = "Remote computer"
			oCurItemData.Switch = "/r:"
			' From the remote computer item onward, items use the group 4 background instead of
			' group 1. These five are also the only items given a SharedValuesGroupIndex, each
			' with a different number between 52 and 56.
			oCurItemData.SharedValuesGroupIndex = 54
			oCurItemData.InputControlType = InputControlTypeEnum.TextBox
			oCurItemData.AutoQuote = True
			oCurItemData.ConcatenateTextValueToPrevText = True
			oCurItemData.PermanentBgColor = alnerel.globalItemGroup_4_BackgroundColoR_
			oCurItemData.SyntaxPosition = syntaxPosVal
			ReDim Preserve .Item(itemofSyntaxIndex)
			.Item(itemofSyntaxIndex) = oCurItemData
			
			oCurItemData = InitializeMyCommandItem()
			itemofSyntaxIndex = itemofSyntaxIndex + 1
			syntaxPosVal = syntaxPosVal + 1
			oCurItemData.Index = itemofSyntaxIndex
			oCurItemData.DisplayName = "User name"
			oCurItemData.Switch = "/u:"
			' The user name and authentication policies begin with "/r:", the remote computer
			' switch. The password policy begins with "/u:", the user name switch.
			oCurItemData.DependencyPolicies = "/r:^14~24"
			oCurItemData.SharedValuesGroupIndex = 52
			oCurItemData.InputControlType = InputControlTypeEnum.TextBox
			oCurItemData.AutoQuote = True
			oCurItemData.ConcatenateTextValueToPrevText = True
			oCurItemData.PermanentBgColor = alnerel.globalItemGroup_4_BackgroundColoR_
			oCurItemData.SyntaxPosition = syntaxPosVal
			ReDim Preserve .Item(itemofSyntaxIndex)
			.Item(itemofSyntaxIndex) = oCurItemData
			
			oCurItemData = InitializeMyCommandItem()
			itemofSyntaxIndex = itemofSyntaxIndex + 1
			syntaxPosVal = syntaxPosVal + 1
			oCurItemData.Index = itemofSyntaxIndex
			oCurItemData.DisplayName = "password"
			oCurItemData.Switch = "/p:"
			oCurItemData.DependencyPolicies = "/u:^14~24"
			oCurItemData.SharedValuesGroupIndex = 53
			oCurItemData.InputControlType = InputControlTypeEnum.TextBox
			' Password is the only text box here with IsPassword set, and the only one without
			' AutoQuote.
			oCurItemData.IsPassword = True
			oCurItemData.ConcatenateTextValueToPrevText = True
			oCurItemData.PermanentBgColor = alnerel.globalItemGroup_4_BackgroundColoR_
			oCurItemData.SyntaxPosition = syntaxPosVal
			ReDim Preserve .Item(itemofSyntaxIndex)
			.Item(itemofSyntaxIndex) = oCurItemData
			
			oCurItemData = InitializeMyCommandItem()
			itemofSyntaxIndex = itemofSyntaxIndex + 1
			syntaxPosVal = syntaxPosVal + 1
			oCurItemData.Index = itemofSyntaxIndex
			oCurItemData.DisplayName = "Authentication type"
			oCurItemData.Switch = "/a:"
			oCurItemData.DependencyPolicies = "/r:^14~24"
			oCurItemData.SharedValuesGroupIndex = 55
			oCurItemData.InputControlType = InputControlTypeEnum.TextAndComboBox
			IncrementComboIndex(True, True)
			SetComboBoxData(oCurItemData.ComboBoxItems, "default", "default", IncrementComboIndex(False, False))
			' For authentication type, the second and third arguments differ in case, such as
			' "Negotiate" and "negotiate". Every other combo in this file passes the same string
			' twice.
			SetComboBoxData(oCurItemData.ComboBoxItems, "Negotiate", "negotiate", IncrementComboIndex(False, False))
			SetComboBoxData(oCurItemData.ComboBoxItems, "Kerberos", "kerberos", IncrementComboIndex(False, False))
			SetComboBoxData(oCurItemData.ComboBoxItems, "NTLM", "ntlm", IncrementComboIndex(False, False))
			oCurItemData.ConcatenateTextValueToPrevText = True
			oCurItemData.PermanentBgColor = alnerel.globalItemGroup_4_BackgroundColoR_
			oCurItemData.SyntaxPosition = syntaxPosVal
			ReDim Preserve .Item(itemofSyntaxIndex)
			.Item(itemofSyntaxIndex) = oCurItemData
			
			oCurItemData = InitializeMyCommandItem()
			itemofSyntaxIndex = itemofSyntaxIndex + 1
			syntaxPosVal = syntaxPosVal + 1
			oCurItemData.Index = itemofSyntaxIndex
			oCurItemData.DisplayName = "Display output in Unicode"
			oCurItemData.Switch = "/uni:"
			oCurItemData.SharedValuesGroupIndex = 56
			oCurItemData.InputControlType = InputControlTypeEnum.TextAndComboBox
			IncrementComboIndex(True, True)
			' Unlike the other options marked for group 4, this item has no DependencyPolicies
			' string.
			SetComboBoxData(oCurItemData.ComboBoxItems, "true", "true", IncrementComboIndex(False, False))
			SetComboBoxData(oCurItemData.ComboBoxItems, "false", "false", IncrementComboIndex(False, False))
			oCurItemData.ConcatenateTextValueToPrevText = True
			oCurItemData.PermanentBgColor = alnerel.globalItemGroup_4_BackgroundColoR_
			oCurItemData.SyntaxPosition = syntaxPosVal
			ReDim Preserve .Item(itemofSyntaxIndex)
			.Item(itemofSyntaxIndex) = oCurItemData
			
			' help item
			Dim oHelpItemData As MyCommandItem
			' The help item is declared without InitializeMyCommandItem, so every field not
			' assigned below keeps the value the bare declaration gives it.
			itemofSyntaxIndex = itemofSyntaxIndex + 1
			' Help takes the last position, base + 17, which is 22 in the example.
			syntaxPosVal = syntaxPosVal + 1
			oHelpItemData.Index = itemofSyntaxIndex
			oHelpItemData.DisplayName = "Help"
			oHelpItemData.Switch = "/?"
			oHelpItemData.ExecuteOnDBLClick = True
			oHelpItemData.PermanentBgColor = alnerel.globalHelpItemBackgroundColoR_
			' Only this item gets IsHelpItem and the help background colour. ExecuteOnDBLClick is
			' set on no other item in this file.
			oHelpItemData.IsHelpItem = True
			
			oHelpItemData.SyntaxPosition = syntaxPosVal
			ReDim Preserve .Item(itemofSyntaxIndex)
			.Item(itemofSyntaxIndex) = oHelpItemData
			
			
			' Count is one more than the last slot used: 16 + 1 = 17.
			.Count = itemofSyntaxIndex + 1
		End With
		
		InitializeWEvtUtilSetLogsData = oItemsColl
	End Function
End Module
