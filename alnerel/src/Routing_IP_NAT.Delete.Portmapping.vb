' Builds the parameter list for deleting a NAT port mapping: interface name, protocol, public IP,
' public port and a help item, returned through the function's own name. Routing_IP_NAT_Delete
' attaches it to its Port mapping entry. It mirrors the add list in Routing_IP_NAT_Add_PortMapping
' but has no private IP or private port items. Only the interface name sets IsRequired.
Option Strict On
Option Explicit On

Module Routing_IP_NAT_Delete_PortMapping
    Public Function InitializeNetshRoutingIPNATDeletePortMappingData() As MyCommandItemCollection
        With InitializeNetshRoutingIPNATDeletePortMappingData
            ' Count 5 goes with ReDim .Item(4), for indexes 0 to 4.
            .Count = 5
            ReDim .Item(4)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh routing IP NAT Delete PortMapping"


            With .Item(0)
                .Index = 0
                .DisplayName = "Interface Name"
                .Switch = "name="
                ' Uses group 43, as does every Interface Name item in these lists.
                .SharedValuesGroupIndex = 43

                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .BrowseDialogType = Declarations.BrowseDialogTypeStruct.NicName
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True

                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With

            With .Item(1)
                .Index = 1
                .DisplayName = "Protocol"
                .Switch = "proto="

                ' The protocol choices are the same TCP and UDP pair as in the add port mapping
                ' list, shown capitalised and paired with lowercase switch text.
                .InputControlType = InputControlTypeEnum.TextAndComboBox
                .AutoQuote = True

                ' Two combo entries, so the combo array is ReDim'd to .ComboBoxItems.Item(1),
                ' upper bound 1.
                .ComboBoxItems.Count = 2
                ReDim .ComboBoxItems.Item(1)
                With .ComboBoxItems.Item(0)
                    .DisplayName = "TCP"
                    .Switch = "tcp"
                End With
                With .ComboBoxItems.Item(1)
                    .DisplayName = "UDP"
                    .Switch = "udp"
                End With

                .ConcatenateTextValueToPrevText = True

                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8
            End With

            With .Item(2)
                .Index = 2
                .DisplayName = "Public IP"
                .Switch = "publicip="

                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True

                .ConcatenateTextValueToPrevText = True

                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 9
            End With

            With .Item(3)
                .Index = 3
                .DisplayName = "Public Port"
                .Switch = "publicport="

                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True

                .ConcatenateTextValueToPrevText = True

                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 10
            End With


            ' Help takes position 13, the same as in the add port mapping list. The parameters
            ' here use positions 7 to 10.
            With .Item(4)
                .Index = 4
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 13
            End With

        End With
    End Function
End Module
