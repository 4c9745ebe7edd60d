''' <summary>
''' Builds the top-level ntdsutil menu as a MyCommandItemCollection of 25 items. It runs from a
''' Launch entry that runs the program itself to a Quit entry, and most entries in between own a
''' nested collection built by another module's initializer. Every item at this level takes the same
''' SyntaxPosition, one above the shared globalNextSyntaxPosition_ on entry. The nested initializers
''' run while the counter is raised, so a child that raises it again gets the next position. The
''' counter is lowered before returning, which leaves it as the caller found it for the caller's
''' later siblings.
''' </summary>
Module NTDSUtility
	Public Function InitializeNTDSUtilityData() As MyCommandItemCollection
		' The With block works on the function's own return variable, so every property set below
		' lands on the collection that is returned; no separate object is created with New or
		' assigned.
		With InitializeNTDSUtilityData
			' True at this menu level, whereas the single-field input forms reached through Auth
			' restore set it False.
			.ExtractDataOfSelectedItemOnly = True
			.CurrentlySelectedItemIndex = -1 'the collection has not been displayed on the screen
			' Running slot number, starting one below zero so the first increment yields slot 0;
			' after the last item it holds the highest slot, 24 here.
			Dim lngItemsCount As Integer = -1
			
			' Raised before any item or child collection is built. If the counter is N on entry,
			' all 25 items here get N + 1, and the Auth restore initializer, which raises it
			' again, gives its own items N + 2.
			globalNextSyntaxPosition_ += 1
			
			'Adding ▸Launch▸ item
			lngItemsCount += 1
			' ReDim Preserve grows the array by one slot and keeps the items already filled; plain
			' ReDim would reset them. Every item below repeats this grow-then-fill pattern.
			Redim Preserve .Item(lngItemsCount)
			With .Item(lngItemsCount)
				.DisplayName = ">Launch->"
			 	' Launch carries the program name as its switch, has no nested collection, and
			 	' runs directly on double-click.
			 	.Switch = "Ntdsutil"
				 ' SyntaxPosition is read from the counter when the item is built, so it is N + 1
				 ' even for items built after a child initializer, because each child lowers the
				 ' counter back before returning.
				 .SyntaxPosition = globalNextSyntaxPosition_
				 ' Index always mirrors the array slot because it comes from the same counter, so
				 ' blocks can be reordered or inserted without renumbering by hand.
				 .Index = lngItemsCount
				 .ExecuteOnDBLClick = True
			End With

			'Adding Activate inst. item
			lngItemsCount += 1
			Redim Preserve .Item(lngItemsCount)
			With .Item(lngItemsCount)
				.DisplayName = "Activate inst."
				.FullName = "" 
				.Switch = "Activate instance"
				.Description = _
					 "Set 'NTDS' or a specific AD LDS instance as the active instance"
				 .SyntaxPosition = globalNextSyntaxPosition_
				 .Index = lngItemsCount
				' The nested collection is built right away, while globalNextSyntaxPosition_ is
				' still raised, so this one call constructs the whole menu tree eagerly.
				.SubCommandsCollection = Initialize_NTDSUtility_Activate_Instance_Data.InitializeNTDSUtilityActivateInstanceData
			End With

			'Adding Auth restore item
			lngItemsCount += 1
			Redim Preserve .Item(lngItemsCount)
			With .Item(lngItemsCount)
				.DisplayName = "Auth restore"
				.FullName = "Authoritative restore"
				.Description = _
					 "Restore domain controllers to a specific point in time, and mark objects in Active Directory as being authoritative with respect to their replication partners"
				 .SyntaxPosition = globalNextSyntaxPosition_
				 .Index = lngItemsCount
				' This calls InitializeNTDSUtilityAuthRestoreData in the NTDSUtilityAuthRestore
				' module. It raises the shared counter once more for its own items and lowers it
				' back before returning, so the entries after this one still see N + 1.
				.SubCommandsCollection = InitializeNTDSUtilityAuthRestoreData
			End With

			'Adding Change srv acct item
			lngItemsCount += 1
			Redim Preserve .Item(lngItemsCount)
			With .Item(lngItemsCount)
				.DisplayName = "Change srv acct"
				.FullName = "Change Service Account"
				.Description = _
					 "Change AD DS/LDS Service Account to username and password"
				.Switch = "Change service account"
				 .SyntaxPosition = globalNextSyntaxPosition_
				 .Index = lngItemsCount
				.SubCommandsCollection = Initialize_NTDSUtility_Change_Service_Account_Data.InitializeNTDSUtilityChangeServiceAccountData
			End With

			'Adding DS behavior item
			lngItemsCount += 1
			Redim Preserve .Item(lngItemsCount)
			With .Item(lngItemsCount)
				.DisplayName = "DS behavior"
				.FullName = "" 
				.Description = _
					 "View and modify AD DS/LDS Behavior"
				 .SyntaxPosition = globalNextSyntaxPosition_
				 .Index = lngItemsCount
				.SubCommandsCollection = Initialize_NTDSUtility_DS_Behavior_Data.InitializeNTDSUtilityDSBehaviorData
			End With

			'Adding Grp membership item
			lngItemsCount += 1
			Redim Preserve .Item(lngItemsCount)
			With .Item(lngItemsCount)
				.DisplayName = "Grp membership"
				.FullName = "Group Membership Evaluation"
				.Description = _
					 "Evaluate SIDs in token for a user or group"
				 .SyntaxPosition = globalNextSyntaxPosition_
				 .Index = lngItemsCount
				.SubCommandsCollection = Initialize_NTDSUtility_Group_Membership_Evaluation_Data.InitializeNTDSUtilityGroupMembershipEvaluationData
			End With

			'Adding IFM item
			lngItemsCount += 1
			Redim Preserve .Item(lngItemsCount)
			With .Item(lngItemsCount)
				.DisplayName = "IFM"
				.FullName = "IFM media creation"
				.Description = _
					 "Create installation media for writable (full) domain controllers, read-only domain controllers (RODCs), and instances of Active Directory Lightweight Directory Services (AD LDS)."
				 .SyntaxPosition = globalNextSyntaxPosition_
				 .Index = lngItemsCount
				.SubCommandsCollection = Initialize_NTDSUtility_IFM_Data.InitializeNTDSUtilityIFMData
			End With

			'Adding LDAP port item
			lngItemsCount += 1
			Redim Preserve .Item(lngItemsCount)
			With .Item(lngItemsCount)
				.DisplayName = "LDAP port"
				.FullName = "" 
				.Description = _
					 "Configure LDAP port for an AD LDS instance"
				.Switch = "LDAP port"
				 .SyntaxPosition = globalNextSyntaxPosition_
				 .Index = lngItemsCount
				.SubCommandsCollection = Initialize_NTDSUtility_SSL_Port_Data.InitializeNTDSUtilitySSLPortData
			End With

			'Adding List instances item
			lngItemsCount += 1
			Redim Preserve .Item(lngItemsCount)
			With .Item(lngItemsCount)
				.DisplayName = "List instances"
				.FullName = "" 
				.Description = _
					 "List all AD LDS instances installed on this machine."
				.Switch = "List instances"
				 .SyntaxPosition = globalNextSyntaxPosition_
				 .Index = lngItemsCount
				 ' Like Launch, Help and Quit, this entry has a switch and no nested collection,
				 ' so it is run as a single command on double-click.
				 .ExecuteOnDBLClick = True
			End With

			'Adding Local roles item
			lngItemsCount += 1
			Redim Preserve .Item(lngItemsCount)
			With .Item(lngItemsCount)
				.DisplayName = "Local roles"
				.FullName = "" 
				.Description = _
					 "Local read-only domain controller (RODC) roles management"
				 .SyntaxPosition = globalNextSyntaxPosition_
				 .Index = lngItemsCount
				.SubCommandsCollection = Initialize_NTDSUtility_Local_Roles_Data.InitializeNTDSUtilityLocalRolesData
			End With

			'Adding Partitions item
			lngItemsCount += 1
			Redim Preserve .Item(lngItemsCount)
			With .Item(lngItemsCount)
				.DisplayName = "Partitions"
				.FullName = "" 
				.Description = _
					 "Manage directory partitions"
				 .SyntaxPosition = globalNextSyntaxPosition_
				 .Index = lngItemsCount
				.SubCommandsCollection = Initialize_NTDSUtility_Partition_Management_Data.InitializeNTDSUtilityPartitionManagementData
			End With

			'Adding Snapshots item
			lngItemsCount += 1
			Redim Preserve .Item(lngItemsCount)
			With .Item(lngItemsCount)
				.DisplayName = "Snapshots"
				.FullName = "" 
				.Description = _
					 "Snapshot management"
				 .SyntaxPosition = globalNextSyntaxPosition_
				 .Index = lngItemsCount
				.SubCommandsCollection = Initialize_NTDSUtility_Snapshots_Data.InitializeNTDSUtilitySnapshotsData
			End With

			'Adding SSL port item
			lngItemsCount += 1
			Redim Preserve .Item(lngItemsCount)
			With .Item(lngItemsCount)
				.DisplayName = "SSL port"
				.FullName = "" 
				.Description = _
					 "Configure SSL Port for an AD LDS Instance"
				.Switch = "Ssl port"
				 .SyntaxPosition = globalNextSyntaxPosition_
				 .Index = lngItemsCount
				.SubCommandsCollection = Initialize_NTDSUtility_SSL_Port_Data.InitializeNTDSUtilitySSLPortData
			End With

			'Adding Config settings item
			lngItemsCount += 1
			Redim Preserve .Item(lngItemsCount)
			With .Item(lngItemsCount)
				.DisplayName = "Config settings"
				.FullName = "Configurable settings"
				.Description = _
					 "Modify the time to live (TTL) of dynamic data that is stored in Active Directory Domain Services (AD DS)"
				 .SyntaxPosition = globalNextSyntaxPosition_
				 .Index = lngItemsCount
				.SubCommandsCollection = NTDSUtilityConfigSettings.InitializeNTDSUtilityConfigSettingsData
			End With


			'Adding Domains item
			lngItemsCount += 1
			Redim Preserve .Item(lngItemsCount)
			With .Item(lngItemsCount)
				.DisplayName = "Domains"
				.FullName = "Domain management"
				 .SyntaxPosition = globalNextSyntaxPosition_
				 .Index = lngItemsCount
				.SubCommandsCollection = NTDSUtility_DomainMgmt.InitializeNTDSUtilityDomainMgmtData
			End With


			'Adding Files item
			lngItemsCount += 1
			Redim Preserve .Item(lngItemsCount)
			With .Item(lngItemsCount)
				.DisplayName = "Files"
				.FullName = "File Management"
				.Description = _
					 "Manage NT DS database files"
				 .SyntaxPosition = globalNextSyntaxPosition_
				 .Index = lngItemsCount
				.SubCommandsCollection = NTDSUtility_FileMgmt.InitializeNTDSUtilityFileMgmtData
			End With


			'Adding Help item
			lngItemsCount += 1
			Redim Preserve .Item(lngItemsCount)
			With .Item(lngItemsCount)
				.DisplayName = "Help"
				.Switch = "Help"
				 .SyntaxPosition = globalNextSyntaxPosition_
				 .Index = lngItemsCount
				 ' Help sends only its own switch word at this level's position, with nothing
				 ' nested beneath it.
				 .ExecuteOnDBLClick = True
			End With


			'Adding LDAP policies item
			lngItemsCount += 1
			Redim Preserve .Item(lngItemsCount)
			With .Item(lngItemsCount)
				.DisplayName = "LDAP policies"
				.FullName = "LDAP policies"
				.Description = _
					 "Manage Lightweight Directory Access Protocol (LDAP) protocol policies"
				 .SyntaxPosition = globalNextSyntaxPosition_
				 .Index = lngItemsCount
				.SubCommandsCollection = NTDSUtility_LDAPPolicies.InitializeNTDSUtilityLDAPPoliciesData
			End With


			'Adding Metadata clean item
			lngItemsCount += 1
			Redim Preserve .Item(lngItemsCount)
			With .Item(lngItemsCount)
				.DisplayName = "Metadata clean"
				.FullName = "Metadata clean-up"
				.Description = _
					 "Clean up objects of decommissioned servers"
				 .SyntaxPosition = globalNextSyntaxPosition_
				 .Index = lngItemsCount
				.SubCommandsCollection = NTDSUtility_MetadataClnUp.InitializeNTDSUtilityMetadataClnUpData
			End With


			'Adding Pop ups item
			lngItemsCount += 1
			Redim Preserve .Item(lngItemsCount)
			With .Item(lngItemsCount)
				.DisplayName = "Pop ups"
				 .Description = _
					 "Enable or Disable Popups"
				 .Switch = "Popups"
				 .SyntaxPosition = globalNextSyntaxPosition_
				 .Index = lngItemsCount
				.SubCommandsCollection = NTDSUtility_Popups.InitializeNTDSUtilityPopupsData
			End With


			'Adding Roles item
			lngItemsCount += 1
			Redim Preserve .Item(lngItemsCount)
			With .Item(lngItemsCount)
				.DisplayName = "Roles"
				 .Description = _
					 "Manage NT DS role owner tokens (also known as flexible single master operations or FSMO roles) "
				 .SyntaxPosition = globalNextSyntaxPosition_
				 .Index = lngItemsCount
				.SubCommandsCollection = NTDSUtility_Roles.InitializeNTDSUtilityRolesData
			End With


			'Adding Security accts item
			lngItemsCount += 1
			Redim Preserve .Item(lngItemsCount)
			With .Item(lngItemsCount)
				.DisplayName = "Security accts"
				.FullName = "Security account management"
				 .Description = _
					 "Manage security identifiers (SIDs)"
				 .SyntaxPosition = globalNextSyntaxPosition_
				 .Index = lngItemsCount
				.SubCommandsCollection = NTDSUtility_SecAcctMgmt.InitializeNTDSUtilitySecAcctMgmtData
			End With


			'Adding Semantic DB anl item
			lngItemsCount += 1
			Redim Preserve .Item(lngItemsCount)
			With .Item(lngItemsCount)
				.DisplayName = "Semantic DB anl"
				.FullName = "Semantic database analysis"
				.Description = _
					 "Verify the integrity of Active Directory Domain Services (AD DS) or Active Directory Lightweight Directory Services (AD LDS) database files with respect to Active Directory semantics"
				 .SyntaxPosition = globalNextSyntaxPosition_
				 .Index = lngItemsCount
				.SubCommandsCollection = NTDSUtility_SmticDBAnalysis.InitializeNTDSUtilitySmticDBAnalysisData
			End With


			'Adding Set DSRM pwd item
			lngItemsCount += 1
			Redim Preserve .Item(lngItemsCount)
			With .Item(lngItemsCount)
				.DisplayName = "Set DSRM pwd"
				.FullName = "Set DSRM Password"
				.Description = _
					 "Reset the Directory Services Restore Mode (DSRM) password on a domain controller"
				 .SyntaxPosition = globalNextSyntaxPosition_
				 .Index = lngItemsCount
				.SubCommandsCollection = NTDSUtility_SetDSRMPwd.InitializeNTDSUtilitySetDSRMPwdData
			End With


			'Adding ◂Quit◂ item
			lngItemsCount += 1
			Redim Preserve .Item(lngItemsCount)
			With .Item(lngItemsCount)
				.DisplayName = "<-Quit<"
				.Switch = "Quit"
				.SyntaxPosition = globalNextSyntaxPosition_
				.Index = lngItemsCount
				.ExecuteOnDBLClick = True
				' Quit is the only item at this level that sets IsLeaf; the Quit entry in the Auth
				' restore menu does not set it.
				.IsLeaf = True
			End With

			' Count is the item total, one more than the last slot: 24 + 1 = 25. It must be set
			' after the last item is added, or the final entries would fall outside it.
			.Count = lngItemsCount + 1
			

			' Lowering the counter here, after every nested initializer has returned, restores the
			' caller's value. Lowering it before the children were built would give their items a
			' position one lower.
			globalNextSyntaxPosition_ -= 1

		End With
	End Function
End Module
