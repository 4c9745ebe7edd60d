''' <summary>
''' Builds the last-level field set for adding a NAT address range: four required text inputs
''' (interface, start, end, mask) and a help entry. Each entry carries a SyntaxPosition from 7 to
''' 11, and that order places its text in the assembled line.
''' </summary>
Module Routing_IP_NAT_Add_AddressRange
	''' <summary>
	''' Parameter list for "nat add addressrange". Interface, start address, end address and mask
	''' are all required.
	''' </summary>
	Public Function InitializeNetshRoutingIPNATAddAddressRangeData() As MyCommandItemCollection
		Dim _IPCommandData As MyCommandItemCollection
		With _IPCommandData
			' Five slots, 0 to 4, and Count must stay at 5.
			ReDim .Item(4)
			.Count = 5
			' False means values are taken from every field, not only from the selected one.
			.ExtractDataOfSelectedItemOnly = False
			.IsEndOfBranch = True
			' -1 is outside the slots 0 to 4, so no field starts selected.
			.CurrentlySelectedItemIndex = -1

			.ParentName = "Netsh routing IP NAT Add AddressRange"
			With .Item(0)
                .Index = 0
                .DisplayName = "Interface Name"
                ' ConcatenateTextValueToPrevText is set, so the typed value joins this switch
                ' directly: name= followed by a typed interface name gives name= and that name
                ' with no gap.
                .Switch = "name="
                ' Uses the NICNames group and NicName browse dialog, as do the interface-name
                ' fields of the other NAT and IGMP builders.
                .SharedValuesGroupIndex = SHAREADVALUEGROUPINDEXES.NICNames
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .AutoQuote = True
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
			End With
			'***********************************
			With .Item(1)
				.Index = 1
				.DisplayName = "Start IP"
				' Start at 8 comes before end at 9 in the assembled line.
				.Switch = "start="
				.InputControlType = InputControlTypeEnum.TextBox
				.AutoQuote = True
				.IsRequired = True
				.ConcatenateTextValueToPrevText = True

				.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
				.SyntaxPosition = 8
			End With
			'***********************************
			With .Item(2)
				.Index = 2
				.DisplayName = "End IP"
				.Switch = "end="
				.InputControlType = InputControlTypeEnum.TextBox
				.AutoQuote = True
				.IsRequired = True
				.ConcatenateTextValueToPrevText = True

				.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
				.SyntaxPosition = 9
			End With
			'***********************************
			With .Item(3)
				.Index = 3
				.DisplayName = "Subnet Mask"
				' The mask is required as well and takes position 10.
				.Switch = "mask="
				.InputControlType = InputControlTypeEnum.TextBox
				.AutoQuote = True
				.IsRequired = True
				.ConcatenateTextValueToPrevText = True

				.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
				.SyntaxPosition = 10
			End With
			'***********************************
			With .Item(4)
				.Index = 4
				.DisplayName = "Help"
				.Switch = "/?"
                ' Help is the only entry here that runs on double-click, and it has no input
                ' control.
                .ExecuteOnDBLClick = True

                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Help at 11 follows the four parameters.
                .SyntaxPosition = 11
			End With
			'***********************************
		End With
		Return _IPCommandData
	End Function

End Module
