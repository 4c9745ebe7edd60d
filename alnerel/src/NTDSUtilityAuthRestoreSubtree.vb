Module NTDSUtilityAuthRestoreSubtree
	''' <summary>
	''' Input form for Restr subtree: one required field for the object's distinguished name.
	''' </summary>
	Public Function InitializeNTDSUtilityAuthRestoreSubtreeData() As MyCommandItemCollection
		With InitializeNTDSUtilityAuthRestoreSubtreeData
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
				' Fixed at 4, not taken from the shared position. This form never changes
				' globalNextSyntaxPosition_.
				.SyntaxPosition = 4
			End With

			.Count = lngItemsCount + 1
		End With
	End Function
End Module
