''' <summary>
''' Builds the parameter form for adding a NAT address mapping on an interface. Four inputs, all
''' required, come in syntax order 7 to 10: the interface name with the shared NIC-name values and
''' browse dialog, the public and private IP text boxes, and an inbound sessions choice from a combo
''' box. Help follows at 11. The combo entries come from enableDisableCombo_ instead of being listed
''' here.
''' </summary>
Module Routing_IP_NAT_Add_AddressMapping
	Public Function InitializeNetshRoutingIPNATAddAddressMappingData() As MyCommandItemCollection
        Dim _IPCommandData As MyCommandItemCollection
        With _IPCommandData
            ' Bound 4 gives five slots, 0 to 4, matching Count = 5.
            ReDim .Item(4)
            .Count = 5
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            .ParentName = "Netsh routing NAT Add AddressMapping"

            With .Item(0)
                .Index = 0
                ' Uses the NICNames group, as do the interface name items of the IGMP show
                ' interface and proxy group table forms.
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .DisplayName = "Interface Name"
                .Switch = "name="
                .SharedValuesGroupIndex = SHAREADVALUEGROUPINDEXES.NICNames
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
                .DisplayName = "Public IP"
                ' Public and private addresses are plain text boxes; nothing in this form checks
                ' that they hold IP addresses.
                .Switch = "public="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8
            End With
            '***********************************
            With .Item(2)
                .Index = 2
                .DisplayName = "Private IP"
                .Switch = "private="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 9
            End With
            '***********************************
            With .Item(3)
                .Index = 3
                .DisplayName = "Inbound Sessions"
                .Switch = "inboundsessions="
                .InputControlType = InputControlTypeEnum.ComboBox
                .AutoQuote = True
                .IsRequired = True
                ' Takes the shared enableDisableCombo_ list, whereas the mode item in the NAT add
                ' interface form builds its own entries.
                .ComboBoxItems = enableDisableCombo_
                .ConcatenateTextValueToPrevText = True

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 10
            End With
            With .Item(4)
                .Index = 4
                .DisplayName = "Help"
                .Switch = "/?"
                ' Help's SyntaxPosition 11 follows the last input's 10.
                .ExecuteOnDBLClick = True

                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 11
            End With
        End With
        Return _IPCommandData
    End Function

End Module
