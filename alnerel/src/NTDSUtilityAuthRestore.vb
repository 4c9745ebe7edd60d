''' <summary>
''' Builds the Authoritative restore submenu of 11 items, reached from the top-level Auth restore
''' entry, using the same grow-and-fill pattern with the shared syntax counter raised by one while
''' its items and their input forms are built. Several entries share a switch and differ only in the
''' form they open. The subtree forms place their fields at literal positions 4 and 5, which fall
''' right after this level's command word only when this level's position works out to 3.
''' </summary>
Module NTDSUtilityAuthRestore
	Public Function InitializeNTDSUtilityAuthRestoreData() As MyCommandItemCollection
		With InitializeNTDSUtilityAuthRestoreData
			.ExtractDataOfSelectedItemOnly = True
			.CurrentlySelectedItemIndex = -1 'the collection has not been displayed on the screen
			Dim lngItemsCount As Integer = -1
			
			' Raised one step above the top menu's level, so if the top menu used N + 1, the items
			' here use N + 2.
			globalNextSyntaxPosition_ += 1
			
			'Adding ▸Launch▸ item
			lngItemsCount += 1
			Redim Preserve .Item(lngItemsCount)
			With .Item(lngItemsCount)
				.DisplayName = ">Launch->"
				.Description = "Launch Authoritative restore"
			 	' The parent Auth restore entry has no switch of its own; this Launch item carries
			 	' the command words and runs them directly on double-click.
			 	.Switch = "Authoritative restore"
				 .SyntaxPosition = globalNextSyntaxPosition_
				 .Index = lngItemsCount
				 .ExecuteOnDBLClick = True
			End With

			'Adding Create LDIF files item
			lngItemsCount += 1
			Redim Preserve .Item(lngItemsCount)
			With .Item(lngItemsCount)
				.DisplayName = "Create LDIF files"
				.FullName = "Create LDIF File(s)"
				.Description = _
					 "Create an LDIF file of link updates from an NTDSUtil-generated text file."
				.Switch = "Create ldif File(s) from"
				 .SyntaxPosition = globalNextSyntaxPosition_
				 .Index = lngItemsCount
				.SubCommandsCollection = Initialize_NTDSUtility_Auth_Restore_Create_LDIF_File_Data.InitializeNTDSUtilityAuthRestoreCreateLDIFFileData
			End With

			'Adding List NC CRs item
			lngItemsCount += 1
			Redim Preserve .Item(lngItemsCount)
			With .Item(lngItemsCount)
				.DisplayName = "List NC CRs"
				.FullName = "" 
				.Description = _
					 "List partitions and cross-references."
				.Switch = "List nc crs"
				 .SyntaxPosition = globalNextSyntaxPosition_
				 .Index = lngItemsCount
				 .ExecuteOnDBLClick = True
			End With

			'Adding Restr object item
			lngItemsCount += 1
			Redim Preserve .Item(lngItemsCount)
			With .Item(lngItemsCount)
				.DisplayName = "Restr object"
				.FullName = "Restore Object"
				.Description = _
					 "Mark an object as being authoritative"
				.Switch = "Restore object"
				 .SyntaxPosition = globalNextSyntaxPosition_
				 .Index = lngItemsCount
				.SubCommandsCollection = Initialize_NTDSUtility_Auth_Restore_Restore_Object_Data.InitializeNTDSUtilityAuthRestoreRestoreObjectData
			End With

			'Adding Restr obj verinc item
			lngItemsCount += 1
			Redim Preserve .Item(lngItemsCount)
			With .Item(lngItemsCount)
				.DisplayName = "Restr obj verinc"
				.FullName = "Restore Object verinc"
				.Description = _
					 "Mark an object as being authoritative and update links; increment the version number"
				' This has the same switch as Restr object; the two differ only in the nested
				' collection each opens.
				.Switch = "Restore object"
				 .SyntaxPosition = globalNextSyntaxPosition_
				 .Index = lngItemsCount
				.SubCommandsCollection = Initialize_NTDSUtility_Auth_Restore_Restore_Object_Verinc_Data.InitializeNTDSUtilityAuthRestoreRestoreObjectVerincData
			End With

			'Adding Restore DB item
			lngItemsCount += 1
			Redim Preserve .Item(lngItemsCount)
			With .Item(lngItemsCount)
				.DisplayName = "Restore DB"
				 .Description = _
					 "Restore database"
				.Switch = "Restore database"
				 .SyntaxPosition = globalNextSyntaxPosition_
				 .Index = lngItemsCount
				 .ExecuteOnDBLClick = True
			End With


			'Adding Restore DB v item
			lngItemsCount += 1
			Redim Preserve .Item(lngItemsCount)
			With .Item(lngItemsCount)
				.DisplayName = "Restore DB v"
				 .Description = _
					 "Restore database and increment version number"
				 ' Here the verinc word is part of the switch, and the child form adds only the
				 ' multiplier, at fixed position 4. Restr subtree v instead keeps the plain switch
				 ' and has its child emit verinc at position 5.
				 .Switch = "Restore database verinc"
				 .SyntaxPosition = globalNextSyntaxPosition_
				 .Index = lngItemsCount
				.SubCommandsCollection = NTDSUtilityAuthRestoreDataBaseVerInc.InitializeNTDSUtilityAuthRestoreDataBaseVerIncData
			End With


			'Adding Help item
			lngItemsCount += 1
			Redim Preserve .Item(lngItemsCount)
			With .Item(lngItemsCount)
				.DisplayName = "Help"
				.Switch = "Help"
				 .SyntaxPosition = globalNextSyntaxPosition_
				 .Index = lngItemsCount
				 .ExecuteOnDBLClick = True
			End With

			'Adding Restr subtree item
			lngItemsCount += 1
			Redim Preserve .Item(lngItemsCount)
			With .Item(lngItemsCount)
				.DisplayName = "Restr subtree"
				 .Description = _
					 "Restore subtree"
				 .Switch = "Restore subtree"
				 .SyntaxPosition = globalNextSyntaxPosition_
				 .Index = lngItemsCount
				' The child form takes only the object name, at fixed position 4, and leaves the
				' shared counter unchanged.
				.SubCommandsCollection = NTDSUtilityAuthRestoreSubtree.InitializeNTDSUtilityAuthRestoreSubtreeData
			End With


			'Adding Restr subtree v item
			lngItemsCount += 1
			Redim Preserve .Item(lngItemsCount)
			With .Item(lngItemsCount)
				.DisplayName = "Restr subtree v"
				 .Description = _
					 "Restore subtree and increment version number"
				 .Switch = "Restore subtree"
				 .SyntaxPosition = globalNextSyntaxPosition_
				 .Index = lngItemsCount
				.SubCommandsCollection = NTDSUtilityAuthRestoreSubtreeVerInc.InitializeNTDSUtilityAuthRestoreSubtreeVerIncData
			End With
			

			'Adding ◂Quit◂ item
			lngItemsCount += 1
			Redim Preserve .Item(lngItemsCount)
			With .Item(lngItemsCount)
				.DisplayName = "<-Quit<"
				 .Switch = "Quit"
				 .SyntaxPosition = globalNextSyntaxPosition_
				 .Index = lngItemsCount
				 ' Unlike the top-level Quit, this one does not set IsLeaf.
				 .ExecuteOnDBLClick = True
			End With

			' 10 + 1 = 11 items.
			.Count = lngItemsCount + 1
			

			' Restores the counter so the top-level items built after Auth restore keep their own
			' position.
			globalNextSyntaxPosition_ -= 1
		End With
	End Function
End Module
