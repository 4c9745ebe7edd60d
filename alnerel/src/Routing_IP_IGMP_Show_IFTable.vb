''' <summary>
''' Builds the parameter form for the IGMP interface table, item for item the same as the statistics
''' and group table forms: index required at SyntaxPosition 7, refresh rate optional at 8, help at
''' 9. Only ParentName differs between these forms, so a change to the field layout has to be
''' repeated in each.
''' </summary>
Module Routing_IP_IGMP_Show_IFTable
	Public Function InitializeNetshRoutingIPIGMPShowIFTableData() As MyCommandItemCollection
		Dim _IPCommandData As MyCommandItemCollection
		With _IPCommandData
			' Three slots, 0 to 2, for Count = 3; Count must follow the bound if an item is added.
			ReDim .Item(2)
			.Count = 3
			.ExtractDataOfSelectedItemOnly = False
			.IsEndOfBranch = True
			.CurrentlySelectedItemIndex = -1

			.ParentName = "Netsh routing IP IGMP Show IFTable"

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
