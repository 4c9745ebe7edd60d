Module NTDSUtilityAuthRestoreDataBaseVerInc
	''' <summary>
	''' This is an input form with one required field. IsEndOfBranch marks that no deeper level
	''' follows.
	''' </summary>
	Public Function InitializeNTDSUtilityAuthRestoreDataBaseVerIncData() As MyCommandItemCollection
		With InitializeNTDSUtilityAuthRestoreDataBaseVerIncData
			.ExtractDataOfSelectedItemOnly = False
			.IsEndOfBranch = True
			.CurrentlySelectedItemIndex = -1 'the collection has not been displayed on the screen
			Dim lngItemsCount As Integer = -1
			'Adding Version increment multiplier item
			lngItemsCount += 1
			' A plain ReDim is enough only because this is the first and only item.
			Redim .Item(lngItemsCount)
			With .Item(lngItemsCount)
				.Index = lngItemsCount
				.DisplayName = "Version increment multiplier"
				.InputControlType = InputControlTypeEnum.TextBox
				.IsRequired = True
				.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
				' A literal position, independent of globalNextSyntaxPosition_, which this form leaves
				' untouched.
				.SyntaxPosition = 4
			End With
			.Count = lngItemsCount + 1
		End With
	End Function
End Module
