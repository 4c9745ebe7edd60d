''' <summary>
''' Builds the option tables for the shutdown and RPC info commands, each a MyCommandItemCollection
''' of MyCommandItem entries that carry a display name, switch, input control, group colour and
''' SyntaxPosition. The shutdown table is built once and kept in static locals, so later calls
''' return the stored data. The RPC info table is rebuilt on every call and advances the shared
''' globalNextSyntaxPosition_ counter. It fills its combo box through IncrementComboIndex and
''' SetComboBoxData, and ties its text boxes to that combo item through GUID-based dependency
''' policies.
''' </summary>
Module Shutdown
	Public Function InitializeShutDownData() As MyCommandItemCollection
		' The static flag and collection keep their values across calls, so the items below are
		' built only on the first call and the stored collection is returned afterwards.
		Static bInitializedItems_ As Boolean = False
		Static ShutDownData_ As MyCommandItemCollection
		If Not bInitializedItems_ Then
			Dim myItem() As MyCommandItem
			' An upper bound of 13 gives fourteen elements, indices 0 to 13, which matches the
			' Count of 14 set below.
			ReDim myItem(13)
			'Items
			myItem(0).Index = 0
			myItem(0).DisplayName = "Display GUI"
			myItem(0).Switch = "-i"
			' Each of the eight group-1 check boxes (indices 0 to 7) lists the other seven group-1
			' switches, each as its letter between hyphens, so the lists are mutual; -l also lists
			' -m and -d, which in turn list -l.
			myItem(0).ExclusiveList = "-l--s--r--a--p--h--e-"
			myItem(0).InputControlType = InputControlTypeEnum.CheckBox
			myItem(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
			' Group-1 positions run from 2 to 9; position 1 is not assigned in this table.
			myItem(0).SyntaxPosition = 2
			myItem(1).Index = 1
			myItem(1).DisplayName = "Log Off"
			myItem(1).Switch = "-l"
			myItem(1).ExclusiveList = "-i--s--r--a--p--h--e--m--d-"
			myItem(1).InputControlType = InputControlTypeEnum.CheckBox
			myItem(1).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
			myItem(1).SyntaxPosition = 3
			myItem(2).Index = 2
			myItem(2).DisplayName = "Shutdown"
			myItem(2).Switch = "-s"
			myItem(2).InputControlType = InputControlTypeEnum.CheckBox
			myItem(2).ExclusiveList = "-l--i--r--a--p--h--e-"
			myItem(2).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
			myItem(2).SyntaxPosition = 4
			myItem(3).Index = 3
			myItem(3).DisplayName = "Shutdown & Restart"
			myItem(3).Switch = "-r"
			myItem(3).ExclusiveList = "-l--s--i--a--p--h--e-"
			myItem(3).InputControlType = InputControlTypeEnum.CheckBox
			myItem(3).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
			myItem(3).SyntaxPosition = 5
			myItem(4).Index = 4
			myItem(4).DisplayName = "Abort Shutdown"
			myItem(4).Switch = "-a"
			myItem(4).ExclusiveList = "-l--s--r--i--p--h--e-"
			myItem(4).InputControlType = InputControlTypeEnum.CheckBox
			myItem(4).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
			myItem(4).SyntaxPosition = 6
			myItem(5).Index = 5
			myItem(5).DisplayName = "Shutdown Local Without Timeout Or Warning"
			myItem(5).Switch = "-p"
			myItem(5).ExclusiveList = "-l--s--r--a--i--h--e-"
			myItem(5).InputControlType = InputControlTypeEnum.CheckBox
			myItem(5).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
			myItem(5).SyntaxPosition = 7
			myItem(6).Index = 6
			myItem(6).DisplayName = "Hybernate Local Computer"
			myItem(6).Switch = "-h"
			myItem(6).ExclusiveList = "-l--s--r--a--p--i--e-"
			myItem(6).InputControlType = InputControlTypeEnum.CheckBox
			myItem(6).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
			myItem(6).SyntaxPosition = 8
			myItem(7).Index = 7
			myItem(7).DisplayName = "Document Unexpected Shutdown Reason"
			myItem(7).Switch = "-e"
			myItem(7).ExclusiveList = "-l--s--r--a--p--h--i-"
			myItem(7).InputControlType = InputControlTypeEnum.CheckBox
			myItem(7).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
			myItem(7).SyntaxPosition = 9
			myItem(8).Index = 8
			myItem(8).DisplayName = "Target Computer"
			myItem(8).Switch = "-m"
			myItem(8).ExclusiveList = "-l-"
			myItem(8).InputControlType = InputControlTypeEnum.TextBox
			' AutoQuote is set for the computer name and comment boxes but not for the timeout or
			' reason boxes.
			myItem(8).AutoQuote = True
			myItem(8).PermanentBgColor = globalItemGroup_2_BackgroundColoR_
			myItem(8).SyntaxPosition = 11
			myItem(9).Index = 9
			myItem(9).DisplayName = "Timeout Period"
			myItem(9).Switch = "-t"
			myItem(9).InputControlType = InputControlTypeEnum.TextBox
			myItem(9).PermanentBgColor = globalItemGroup_2_BackgroundColoR_
			myItem(9).SyntaxPosition = 12
			myItem(10).Index = 10
			myItem(10).DisplayName = "Restart/Shutdown Reason Comment"
			myItem(10).Switch = "-c"
			myItem(10).InputControlType = InputControlTypeEnum.TextBox
			myItem(10).AutoQuote = True
			myItem(10).PermanentBgColor = globalItemGroup_2_BackgroundColoR_
			myItem(10).SyntaxPosition = 13
			myItem(11).Index = 11
			myItem(11).DisplayName = "Forced Application Closing"
			myItem(11).Switch = "-f"
			myItem(11).InputControlType = InputControlTypeEnum.CheckBox
			myItem(11).PermanentBgColor = globalItemGroup_2_BackgroundColoR_
			' Although its Index is 11, the forced-close switch takes position 10, so by
			' SyntaxPosition it comes right after the group-1 switches and before -m, -t and -c
			' (11 to 13).
			myItem(11).SyntaxPosition = 10
			myItem(12).Index = 12
			myItem(12).DisplayName = "Restart/Shutdown Reason"
			myItem(12).Switch = "-d"
			myItem(12).ExclusiveList = "-l-"
			myItem(12).InputControlType = InputControlTypeEnum.TextBox
			myItem(12).PermanentBgColor = globalItemGroup_2_BackgroundColoR_
			myItem(12).SyntaxPosition = 14
			myItem(13).Index = 13
			myItem(13).DisplayName = "Help"
			myItem(13).Switch = "/?"
			' The help item sets no InputControlType and uses /? rather than a hyphen switch.
			myItem(13).ExecuteOnDBLClick = True
			myItem(13).PermanentBgColor = globalHelpItemBackgroundColoR_
			myItem(13).IsHelpItem = True
			myItem(13).SyntaxPosition = 15
			bInitializedItems_ = True
			ShutDownData_.Count = 14
			' Clone returns Object, so the copy of the local array is cast back to MyCommandItem()
			' before it is stored.
			ShutDownData_.Item = CType(myItem.Clone, MyCommandItem())
			ShutDownData_.ExtractDataOfSelectedItemOnly = False
			ShutDownData_.IsEndOfBranch = True
			' The selection starts at -1, outside the 0-based item range.
			ShutDownData_.CurrentlySelectedItemIndex = -1
			ShutDownData_.ParentName = "Shutdown"
		End If
		InitializeShutDownData = ShutDownData_
	End Function
End Module

Module RpcInfo
	''' <summary>
	''' Nothing is cached here: each call rebuilds all items and advances globalNextSyntaxPosition_
	''' by one.
	''' </summary>
	Public Function InitializeRpcInfoData() As MyCommandItemCollection
		With InitializeRpcInfoData
			.ExtractDataOfSelectedItemOnly = False
			.IsEndOfBranch = True
			.CurrentlySelectedItemIndex = -1
			Dim myItem As MyCommandItem
			Dim iItmCount_ As Integer = -1 'Actual item count
			' Example: if globalNextSyntaxPosition_ is 5 on entry it becomes 6, and because
			' iSyntaxPos_ is incremented before each item, the items get positions 7, 8, 9 and 10
			' and help gets 11; the global moves by one per call, not by the item count.
			globalNextSyntaxPosition_ += 1 'Syntax positioning counter
			Dim iSyntaxPos_ As Integer = globalNextSyntaxPosition_

			myItem = InitializeMyCommandItem
			' iItmCount_ starts at -1 and is pre-incremented, so it serves both as the 0-based
			' Index and as the upper bound for ReDim Preserve, which grows .Item one element at a
			' time.
			iItmCount_ += 1 'Actual item count
			iSyntaxPos_ += 1 'Syntax positioning counter
			myItem.Index = iItmCount_
			myItem.DisplayName = "Command"
			' Later items' DependencyPolicies name this GUID in braces to link them to the switch
			' chosen in this combo box.
			myItem.GUID = "0004-000001" 'Used for dependency policies manipulation
			myItem.ForceTextValueColorToSwitchColor = True
			myItem.InputControlType = InputControlTypeEnum.ComboBox
			myItem.IsRequired = True
			' The reset must come before the SetComboBoxData calls so the four options are counted
			' from the reset value instead of continuing from a previously built combo box.
			Call IncrementComboIndex(True, True) 'Reset the static ComboIndex

			Call SetComboBoxData(myItem.ComboBoxItems, "List all programs registered with the port mapper", "-p", IncrementComboIndex(False, False))
			Call SetComboBoxData(myItem.ComboBoxItems, "Request a response from network nodes that have a specified program", "-b", IncrementComboIndex(False, False))
			Call SetComboBoxData(myItem.ComboBoxItems, "Use Transmission Control Protocol (TCP) to call a program", "-t", IncrementComboIndex(False, False))
			Call SetComboBoxData(myItem.ComboBoxItems, "Use User Datagram Protocol (UDP) to call a program", "-u", IncrementComboIndex(False, False))

			myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
			myItem.SyntaxPosition = iSyntaxPos_
			ReDim Preserve .Item(iItmCount_)
			.Item(iItmCount_) = myItem
			myItem = InitializeMyCommandItem()
			iItmCount_ += 1 'Actual item count
			iSyntaxPos_ += 1 'Syntax positioning counter
			myItem.Index = iItmCount_
			myItem.DisplayName = "Node / Computer name"
			' Each comma-separated policy gives a combo switch, this GUID in braces and two
			' numbers after ^ and ~; the node name has policies for -p, -t and -u but none for -b.
			myItem.DependencyPolicies = "-p{0004-000001}^14~2,-t{0004-000001}^13~2,-u{0004-000001}^13~2"
			myItem.InputControlType = InputControlTypeEnum.TextBox
			myItem.AutoQuote = True
			myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
			myItem.SyntaxPosition = iSyntaxPos_
			ReDim Preserve .Item(iItmCount_)
			.Item(iItmCount_) = myItem
			myItem = InitializeMyCommandItem()
			iItmCount_ += 1 'Actual item count
			iSyntaxPos_ += 1 'Syntax positioning counter
			myItem.Index = iItmCount_
			myItem.DisplayName = "Program name"
			' The program name has policies for -b, -t and -u but none for -p.
			myItem.DependencyPolicies = "-b{0004-000001}^1~2,-t{0004-000001}^1~2,-u{0004-000001}^1~2"
			myItem.InputControlType = InputControlTypeEnum.TextBox
			myItem.IsRequired = True
			myItem.AutoQuote = True
			myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
			myItem.SyntaxPosition = iSyntaxPos_
			ReDim Preserve .Item(iItmCount_)
			.Item(iItmCount_) = myItem
			myItem = InitializeMyCommandItem()
			iItmCount_ += 1 'Actual item count
			iSyntaxPos_ += 1 'Syntax positioning counter
			myItem.Index = iItmCount_
			myItem.DisplayName = "Program Version"
			myItem.DependencyPolicies = "-b{0004-000001}^13~2,-t{0004-000001}^14~2,-u{0004-000001}^14~2"
			myItem.InputControlType = InputControlTypeEnum.TextBox
			myItem.AutoQuote = True
			myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
			myItem.SyntaxPosition = iSyntaxPos_
			ReDim Preserve .Item(iItmCount_)
			.Item(iItmCount_) = myItem
			'Insert the help item
			Dim helpItem As MyCommandItem
			With helpItem
				iItmCount_ += 1 'Actual item count
				iSyntaxPos_ += 1 'Syntax positioning counter
				.Index = iItmCount_
				.DisplayName = "Help"
				.Switch = "-?"
				.ExecuteOnDBLClick = True
				.PermanentBgColor = globalHelpItemBackgroundColoR_
				.IsHelpItem = True
				.SyntaxPosition = iSyntaxPos_
				' Inside With helpItem a leading dot refers to the help item, so the collection's
				' array has to be reached through the function's return variable.
				ReDim Preserve InitializeRpcInfoData.Item(iItmCount_)
				InitializeRpcInfoData.Item(iItmCount_) = helpItem
			End With
			' Count is the last index plus one: with help at index 4 it is 5.
			InitializeRpcInfoData.Count = iItmCount_ + 1
		End With
	End Function
End Module
