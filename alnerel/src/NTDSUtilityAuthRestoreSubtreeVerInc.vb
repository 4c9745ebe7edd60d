Module NTDSUtilityAuthRestoreSubtreeVerInc
	''' <summary>
	''' Input form for Restr subtree v. Both fields are required, and their positions are fixed.
	''' </summary>
	Public Function InitializeNTDSUtilityAuthRestoreSubtreeVerIncData() As MyCommandItemCollection
		With InitializeNTDSUtilityAuthRestoreSubtreeVerIncData
			.ExtractDataOfSelectedItemOnly = False
			.IsEndOfBranch = True
			.CurrentlySelectedItemIndex = -1 'the collection has not been displayed on the screen
			Dim lngItemsCount As Integer = -1
			'Adding Fully Distinguished Object Name item
			lngItemsCount += 1
			Redim .Item(lngItemsCount)

			With .Item(lngItemsCount)
				.Index = lngItemsCount
				.DisplayName = "Fully Distinguished Object Name"
				.InputControlType = InputControlTypeEnum.TextBox
				.IsRequired = True
				.AutoQuote = True
				.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
				' Position 4 places the name after the Restore subtree command word at 3 and ahead of
				' the multiplier at 5.
				.SyntaxPosition = 4
			End With
			
			'Adding Version increment multiplier item
			lngItemsCount += 1
			' Preserve is needed from the second item on, or the name field above would be lost.
			Redim Preserve .Item(lngItemsCount)
			With .Item(lngItemsCount)
				.Index = lngItemsCount
				.DisplayName = "Version increment multiplier"
				' The verinc word arrives with this value because the parent's Switch is only
				' "Restore subtree".
				.Switch = "verinc"
				.InputControlType = InputControlTypeEnum.TextBox
				.IsRequired = True
				.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
				.SyntaxPosition = 5
			End With
			.Count = lngItemsCount + 1
		End With
	End Function
End Module
