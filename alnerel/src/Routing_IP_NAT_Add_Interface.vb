''' <summary>
''' Builds the parameter form for adding an interface to NAT, and declares the enum whose NICNames
''' member the interface name items here, in the IGMP show forms and in the address mapping form
''' pass as SharedValuesGroupIndex. The form has a required interface name, an optional mode chosen
''' from six fixed combo entries built inline, and help. SyntaxPosition runs 7, 8, 9.
''' </summary>
Module Routing_IP_NAT_Add_Interface
    ''' <summary>
    ''' Shared-values group of the interface name items of the NAT and IGMP builders.
    ''' </summary>
    Public Enum ShareadValueGroupIndexes
        ''' <summary>
        ''' Referred to elsewhere as SHAREADVALUEGROUPINDEXES.NICNames, which Visual Basic matches
        ''' regardless of case; changing 43 changes the group stored in every item that names it.
        ''' </summary>
        NICNames = 43
    End Enum
	''' <summary>
	''' Returns a new collection on each call; nothing is cached between calls.
	''' </summary>
	Public Function InitializeNetshRoutingIPNATAddInterfaceData() As MyCommandItemCollection
        Dim _IPCommandData As MyCommandItemCollection
        With _IPCommandData
            ReDim .Item(2)
            .Count = 3
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            .ParentName = "Netsh routing IP NAT Add Interface"
            With .Item(0)
                .Index = 0
                .DisplayName = "Interface Name"
                .Switch = "name="
                .SharedValuesGroupIndex = SHAREADVALUEGROUPINDEXES.NICNames
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
            '***********************************
            With .Item(1)
                .Index = 1
                .DisplayName = "Mode"
                .Switch = "mode="
                .InputControlType = InputControlTypeEnum.ComboBox
                .AutoQuote = True
                ' Bound 5 gives six combo slots, matching ComboBoxItems.Count = 6; each entry
                ' pairs a label with the switch word it stands for, e.g. Address Only with
                ' addressonly.
                ReDim .ComboBoxItems.Item(5)
                .ComboBoxItems.Count = 6

                .ComboBoxItems.Item(0).DisplayName = "Full"
                .ComboBoxItems.Item(0).Switch = "full"
                .ComboBoxItems.Item(1).DisplayName = "Address Only"
                .ComboBoxItems.Item(1).Switch = "addressonly"
                .ComboBoxItems.Item(2).DisplayName = "Private"
                .ComboBoxItems.Item(2).Switch = "private"
                .ComboBoxItems.Item(3).DisplayName = "FullFirewall"
                .ComboBoxItems.Item(3).Switch = "fullfirewall"
                .ComboBoxItems.Item(4).DisplayName = "Address Only Firewall"
                .ComboBoxItems.Item(4).Switch = "addressonlyfirewall"
                .ComboBoxItems.Item(5).DisplayName = "Firewall only"
                .ComboBoxItems.Item(5).Switch = "firewallonly"


                ' Mode sets no IsRequired, so unlike the interface name it may be left out.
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
