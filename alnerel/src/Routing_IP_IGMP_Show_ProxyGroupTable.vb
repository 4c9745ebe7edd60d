''' <summary>
''' Builds the parameter form for the IGMP proxy group table. It mixes the other two layouts: the
''' first item is the required interface name with the shared NIC-name group and browse dialog, as
''' in the interface form, while refresh rate and help match the index-based table forms.
''' SyntaxPosition runs 7, 8, 9.
''' </summary>
Module Routing_IP_IGMP_Show_ProxyGroupTable
	Public Function InitializeNetshRoutingIPIGMPShowProxyGroupTableData() As MyCommandItemCollection
		Dim _IPCommandData As MyCommandItemCollection
		With _IPCommandData
			' Three slots, 0 to 2, matching Count = 3.
			ReDim .Item(2)
			.Count = 3
			.ExtractDataOfSelectedItemOnly = False
			.IsEndOfBranch = True
			.CurrentlySelectedItemIndex = -1

			.ParentName = "Netsh routing IP IGMP Show ProxyGroupTable"

			With .Item(0)
                .Index = 0
                .DisplayName = "Interface Name"
                .Switch = "name="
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
				.DisplayName = "Refresh Rate"
				' Optional: unlike the name item above, refresh rate sets no IsRequired.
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
				' Help uses /? here, where the menu-level help entries use ?.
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
