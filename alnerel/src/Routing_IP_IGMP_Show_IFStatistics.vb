''' <summary>
''' Builds the parameter form for IGMP interface statistics, with the same three items as the group
''' table form: a required index, an optional refresh rate and help. Both inputs are AutoQuote text
''' boxes whose switch text ends in '=', and help gets its own background colour and the IsHelpItem
''' flag.
''' </summary>
Module Routing_IP_IGMP_Show_IFStatistics
	Public Function InitializeNetshRoutingIPIGMPShowIFStatisticsData() As MyCommandItemCollection
		Dim _IPCommandData As MyCommandItemCollection
		With _IPCommandData
			ReDim .Item(2)
			.Count = 3
			.ExtractDataOfSelectedItemOnly = False
			.IsEndOfBranch = True
			' -1 matches none of the three items, whose Index values run 0 to 2.
			.CurrentlySelectedItemIndex = -1

			.ParentName = "Netsh routing IP IGMP Show IFStats"

			With .Item(0)
                .Index = 0
                .DisplayName = "Index"
                .Switch = "index="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
			End With
			'***********************************
			With .Item(1)
				.Index = 1
				.DisplayName = "Refresh Rate"
				' Refresh rate is a free text box, so no fixed choices are offered for it.
				.Switch = "rr="
				.InputControlType = InputControlTypeEnum.TextBox
				.AutoQuote = True
				.ConcatenateTextValueToPrevText = True

				.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
				.SyntaxPosition = 8
			End With
			'***********************************
			With .Item(2)
				.Index = 2
				.DisplayName = "Help"
				.Switch = "/?"
				.ExecuteOnDBLClick = True

                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
				.SyntaxPosition = 9
			End With
			'***********************************
		End With
		Return _IPCommandData
	End Function
End Module
