' Fills the parameter list for the netsh "interface portproxy add v4tov4" command, working in
' place on the shared tree. Under parentIndeX_, it walks to interface slot 8, port proxy slot 8,
' add slot 0 and v4tov4 slot 0, and builds six entries there. Five of them are text-box
' parameters, each with its switch, auto-quoting and the shared group colour. The sixth is a help
' entry that runs on double-click.
Option Strict On


Module PortProxy_Add_v4tov4


#Region " v4tov4 "
	' ########################################################################################################
	' ############################# Initialize v4tov4 Syntax ################################################
	' ########################################################################################################
	Public Function InitializeNetshInterfacePortProxyAddv4tov4Data(ByVal parentIndeX_ As Integer) As alnerel.MyCommandItemCollection


		' Every access walks down from this entry by fixed positions. It therefore relies on the
		' interface, port proxy and add levels already being allocated;
		' InitializeNetshInterfaceData gives the interface level its 15 slots.
		With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_)


			' 8 is interface command
			' 8 is port proxy command
			' 0 is add command
			' 0 is v4tov4 command


			.SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Count = 6
			' Count is set to 6 just before the array is re-dimensioned to upper bound 5, so both
			' describe entries 0 to 5. Any earlier contents of this array are discarded.
			ReDim .SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5)
			' False here, the opposite of the True set on the interface level's collection.
			.SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
			.SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.IsEndOfBranch = True 'We have arrived at an end of branch
			.SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.CurrentlySelectedItemIndex = -1
			' ParentName spells out the full command path as text, matching the four slots walked
			' to reach this collection.
			.SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.ParentName = "Netsh Interface PortProxy Add v4tov4"
			With .SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0)
				.Index = 0
				.DisplayName = "Listen Port"
				.Switch = "listenport="
				.InputControlType = InputControlTypeEnum.TextBox
				.AutoQuote = True
				' Listen Port and Connect Address are the only two parameters marked IsRequired;
				' the other three carry no such flag.
				.IsRequired = True
				.ConcatenateTextValueToPrevText = True
				.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
				' SyntaxPosition runs 7, 8, 9, 10, 11 across the five parameters in Index order,
				' with Help at 12.
				.SyntaxPosition = 7
			End With
			With .SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(1)
				.Index = 1
				.DisplayName = "Connect Address"
				.Switch = "connectaddress="
				.InputControlType = InputControlTypeEnum.TextBox
				.IsRequired = True
				.AutoQuote = True
				.ConcatenateTextValueToPrevText = True
				.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
				.SyntaxPosition = 8
			End With
			With .SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2)
				.Index = 2
				.DisplayName = "Connect Port"
				.Switch = "connectport="
				.InputControlType = InputControlTypeEnum.TextBox
				.AutoQuote = True
				.ConcatenateTextValueToPrevText = True
				.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
				.SyntaxPosition = 9
			End With
			With .SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(3)
				.Index = 3
				.DisplayName = "Listen Address"
				.Switch = "listenaddress="
				.InputControlType = InputControlTypeEnum.TextBox
				.AutoQuote = True
				.ConcatenateTextValueToPrevText = True
				.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
				.SyntaxPosition = 10
			End With
			With .SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(4)
				.Index = 4
				.DisplayName = "Protocol"
				.Switch = "protocol="
				' Protocol is the only entry with a preset TextValue, so it starts as tcp before
				' any user input.
				.TextValue = "tcp"
				.InputControlType = InputControlTypeEnum.TextBox
				.AutoQuote = True
				.ConcatenateTextValueToPrevText = True
				.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
				.SyntaxPosition = 11
			End With


			With .SubCommandsCollection.Item(8).SubCommandsCollection.Item(8).SubCommandsCollection.Item(0).SubCommandsCollection.Item(0).SubCommandsCollection.Item(5)
				.Index = 5
				.DisplayName = "Help"
				.Switch = "/?"
				.ExecuteOnDBLClick = True
				' Help takes the help colour rather than the group colour the five parameters
				' share, and IsHelpItem sets it apart from them.
				.PermanentBgColor = globalHelpItemBackgroundColoR_
				.IsHelpItem = True
				.SyntaxPosition = 12
			End With


		End With

	End Function
#End Region


End Module
