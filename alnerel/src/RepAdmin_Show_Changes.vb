Module RepAdmin_Show_Changes

	''' <summary>
	''' Top level of the show-changes command: two entries, each carrying a sub list that is built
	''' as soon as this function runs.
	''' </summary>
	Public Function InitializeRepAdminShowChangesData() As MyCommandItemCollection

		Dim mCommands As New MyCommandItemCollection
		With mCommands

			' Slots are reserved up front, so entries are stored by index without growing the
			' array. Going past 26 entries would require raising this bound.
			ReDim .Item(25) ' 26 items, 0 based index
			' item-specific commands
			.ExtractDataOfSelectedItemOnly = True
			.CurrentlySelectedItemIndex = -1

			Dim mItem As New MyCommandItem

			Dim aNextIndex As Integer = -1
			' Set to 3 before the first entry and never changed, so both entries share syntax
			' position 3.
			Dim aSyntaxPosition As Integer

			' ---------------------------------------------------------
			' index 0
			' ---------------------------------------------------------
			' get the syntax positon required of repadmin
			aSyntaxPosition = 3
			' initialize this command
			mItem = InitializeMyCommandItem()

			' command index
			aNextIndex = aNextIndex + 1

			mItem.Index = aNextIndex

			mItem.DisplayName = "Compare"
			mItem.FullName = "save changes to the directory partition"
			mItem.SubCommandsCollection = InitializeRepAdminShowChangesDirectoryPartData()

			' syntax position is the position of the item left to right in syntax representation
			mItem.SyntaxPosition = aSyntaxPosition

			.Item(mItem.Index) = mItem
			' ---------------------------------------------------------
			' index 1
			' ---------------------------------------------------------
			' initialize this command
			mItem = InitializeMyCommandItem()

			' command index
			aNextIndex = aNextIndex + 1

			mItem.Index = aNextIndex

			mItem.DisplayName = "Un-replicated"
			mItem.FullName = "list changes to an object"
			mItem.SubCommandsCollection = InitializeRepAdminShowChangesObjectData()

			' syntax position is the position of the item left to right in syntax representation
			mItem.SyntaxPosition = aSyntaxPosition

			.Item(mItem.Index) = mItem

			' Trims the 26 slots to the 2 used (upper bound 1), matching Count 2.
			ReDim Preserve .Item(aNextIndex)
			.Count = aNextIndex + 1

		End With

		Return mCommands

	End Function

End Module
