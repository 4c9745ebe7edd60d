' Builds the parameter list for the netsh routing ip nat add portmapping command: six required
' input items in the order of the syntax comment below, then a help item at the end. The
' collection is the function's own return value, filled through With and returned implicitly when
' the function ends. Routing_IP_NAT_Add calls this function for its Port mapping entry, so this
' list is built again whenever that menu is built. Each parameter item pairs a display name with
' the switch text from the netsh syntax.
Option Strict On
Option Explicit On

Module Routing_IP_NAT_Add_PortMapping
    Public Function InitializeNetshRoutingIPNATAddPortMappingData() As MyCommandItemCollection
        With InitializeNetshRoutingIPNATAddPortMappingData
            'Netsh routing IP NAT Add PortMapping [name=]InterfaceName [proto=]{TCP|UDP} [publicip=]PublicIP [publicport=]PublicPort [privateip=]PrivateIP [privateport=]PrivatePort
            .Count = 7
            ReDim .Item(6)
            ' False here, unlike the menu collections in Routing_IP_NAT_Add, Routing_IP_NAT_Delete
            ' and Routing_IP_NAT_Set, which set it True. Every parameter list shown pairs False
            ' with IsEndOfBranch = True.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' The value -1 starts with no item selected, since item indexes begin at 0.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh routing IP NAT Add PortMapping"


            With .Item(0)
                .Index = 0
                .DisplayName = "Interface Name"
                .Switch = "name="
                ' Group 43 is given to the Interface Name item of every add and delete parameter
                ' list shown here, so keep it the same if this item is copied.
                .SharedValuesGroupIndex = 43
                .BrowseDialogType = Declarations.BrowseDialogTypeStruct.NicName

                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True

                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                ' Parameter positions run from 7 to 12 in the order of the syntax comment. The Add
                ' menu puts its subcommand entries at 6, just before them, and the help item takes
                ' 13.
                .SyntaxPosition = 7
            End With

            With .Item(1)
                .Index = 1
                .DisplayName = "Protocol"
                .Switch = "proto="

                ' A text box with a combo box: the two entries below supply the protocol choices,
                ' each pairing a capitalised display name with lowercase switch text.
                .InputControlType = InputControlTypeEnum.TextAndComboBox
                .AutoQuote = True
                .IsRequired = True

                ' Count and ReDim .ComboBoxItems.Item(1) must agree, as with the outer item array:
                ' an upper bound of 1 gives two entries.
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
                .IsRequired = True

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
                .IsRequired = True

                .ConcatenateTextValueToPrevText = True

                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 10
            End With

            With .Item(4)
                .Index = 4
                .DisplayName = "Private IP"
                .Switch = "privateip="

                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True

                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 11
            End With

            With .Item(5)
                .Index = 5
                .DisplayName = "Private Port"
                .Switch = "privateport="

                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True

                .ConcatenateTextValueToPrevText = True

                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 12
            End With

            ' The help item sets no input control or IsRequired and is set to run on double click.
            ' It takes the last slot, index 6.
            With .Item(6)
                .Index = 6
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
