' Builds, as data only, the option trees for several netsh routing commands: IP delete and its
' subcommands, and DHCP relay add, delete and set global. Each module holds one function that
' fills and returns a MyCommandItemCollection. A menu collection calls its child initializers
' right away and stores each result in an item's SubCommandsCollection, so one call builds the
' whole subtree below it. A leaf collection sets IsEndOfBranch and lists argument items with their
' switches, input controls and required flags, and ends with a help item. Every collection starts
' with CurrentlySelectedItemIndex at -1, and SyntaxPosition gives each item's word position in the
' finished command line.
Option Strict Off
Option Explicit On

Imports System.drawing

''' <summary>
''' Argument list for the interface subcommand of "routing ip delete", which takes one interface
''' name plus help.
''' </summary>
Module Routing_IP_Delete_Interface

    ''' <summary>
    ''' The function's own name is the implicit return variable, so everything set inside the With
    ''' block below is what the caller gets back.
    ''' </summary>
    Function InitializeNetshRoutingIPDeleteInterfaceData() As MyCommandItemCollection

        With InitializeNetshRoutingIPDeleteInterfaceData
            ' Count must equal the number of array slots: ReDim .Item(1) makes slots 0 and 1, so
            ' Count is 2. Keep the two in step when adding an item.
            .Count = 2
            ReDim .Item(1)
            ' Leaf collections set this False. The menu collections further down set it True.
            .ExtractDataOfSelectedItemOnly = False

            ' Marks this collection as a leaf: it has argument items and no SubCommandsCollection
            ' of its own.
            .IsEndOfBranch = True
            ' -1 means no item is selected when the collection is first built.
            .CurrentlySelectedItemIndex = -1

            'Example usages:                netsh routing ip delete interface [name = ]IntName


            With .Item(0) 'mandatory
                ' Index repeats the array slot number (0 here). Every item in this file keeps the
                ' two equal.
                .Index = 0
                .DisplayName = "Interface Name"
                .Switch = "name="
                ' All interface-name items in this file use the same group number 43, and all of
                ' them also use the NicName browse dialog type.
                .SharedValuesGroupIndex = 43
                .ConcatenateTextValueToPrevText = True
                .InputControlType = InputControlTypeEnum.TextBox
                ' Pairs the text box with the NicName browse dialog type, the same pairing used by
                ' the other interface-name items in this file.
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .AutoQuote = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Word positions match the example usage when counted from 1: netsh=1, routing=2,
                ' ip=3, delete=4, interface=5, so the name argument sits at 6.
                .SyntaxPosition = 6


            End With

            ' The help item sits in the last slot with the next free SyntaxPosition, and the other
            ' leaf collections in this file follow the same pattern.
            With .Item(1) 'optional
                'Example usages:                netsh routing ip delete interface ?

                .Index = 1
                .DisplayName = "Help"
                ' Leaf help items use "/?" as their switch. The menu-level help entries below use
                ' "help" or "?" instead.
                .Switch = "/?" 'help
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 7
            End With

        End With

    End Function

End Module

''' <summary>
''' Arguments for deleting a multicast scope: group address and group mask are required, the scope
''' name is optional, and help comes last.
''' </summary>
Module Routing_IP_Delete_MulticastScope

    Function InitializeNetshRoutingIPDeleteMulticastScopeData() As MyCommandItemCollection


        With InitializeNetshRoutingIPDeleteMulticastScopeData
            ' Four slots, 0 to 3, from ReDim .Item(3).
            .Count = 4
            ReDim .Item(3)
            .ExtractDataOfSelectedItemOnly = False

            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            With .Item(0) 'mandatory
                'Example usages:                netsh routing ip delete scope grpaddr=mcastgrpaddress grpmask=mcastgrpmask [scopename=scopename]

                .Index = 0
                .DisplayName = "Group Address"
                .Switch = "grpaddr="
                ' This item, like every argument item in this file, sets
                ' ConcatenateTextValueToPrevText to True.
                .ConcatenateTextValueToPrevText = True
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 6

            End With

            ' Second required item. Its SyntaxPosition of 7 places it right after grpaddr= at 6,
            ' the same order as the example usage.
            With .Item(1) 'mandatory
                'Example usages:                netsh routing ip delete scope grpaddr=mcastgrpaddress grpmask=mcastgrpmask [scopename=scopename]

                .Index = 1
                .DisplayName = "Group Mask"
                .Switch = "grpmask="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With

            ' Optional because IsRequired is left unset, unlike the two items before it.
            With .Item(2) 'optional
                'Example usages:                netsh routing ip delete scope grpaddr=mcastgrpaddress grpmask=mcastgrpmask [scopename=scopename]

                .Index = 2
                .DisplayName = "Scope Name"
                .Switch = "scopename="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8
            End With

            ' Help takes slot 3 and position 9, right after the three scope arguments at 6, 7 and
            ' 8.
            With .Item(3) 'optional
                'Example usages:                netsh routing ip delete scope ?

                .Index = 3
                .DisplayName = "Help"
                .Switch = "/?" 'help
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 9
            End With

        End With

    End Function

End Module

''' <summary>
''' Arguments for the rtmroute subcommand, which removes a non-persistent route. There are five
''' slots: destination, mask, interface name or index, next hop, and help.
''' </summary>
Module Routing_IP_Delete_NonPersitentRoute

    Function InitializeNetshRoutingIPDeleteNonPersitentRouteData() As MyCommandItemCollection

        With InitializeNetshRoutingIPDeleteNonPersitentRouteData
            ' Five items, so ReDim .Item(4) gives slots 0 to 4.
            .Count = 5
            ReDim .Item(4)
            .ExtractDataOfSelectedItemOnly = False

            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            With .Item(0) 'mandatory

                .Index = 0
                .DisplayName = "Destination Address"
                .Switch = "dest="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 6


            End With

            With .Item(1) 'mandatory

                .Index = 1
                .DisplayName = "Destination Mask"
                .Switch = "mask="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7


            End With

            ' The third item accepts either an interface name or an index under the nameorindex=
            ' switch. It still uses the shared interface group 43 and the NicName browse dialog
            ' type.
            With .Item(2) 'mandatory

                .Index = 2
                .DisplayName = "Interface Name/Index"
                .Switch = "nameorindex="
                .SharedValuesGroupIndex = 43
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .ConcatenateTextValueToPrevText = True
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8


            End With

            ' Next Hop is optional. It uses the group 2 background color instead of group 1, and,
            ' unlike the items before it, it does not set AutoQuote.
            With .Item(3) 'optional

                .Index = 3
                .DisplayName = "Next Hop"
                .Switch = "nhop="
                .InputControlType = InputControlTypeEnum.TextBox
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                ' Positions run 6 to 10 across the five items, in the same order as the array
                ' slots.
                .SyntaxPosition = 9


            End With

            'Common for all subcommands
            With .Item(4) 'optional
                'Example usages:                                                    netsh routing ip delete rtmroute ?

                .Index = 4
                ' Same help pattern as the other leaves, here at slot 4 and position 10.
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 10

            End With

        End With

    End Function

End Module

''' <summary>
''' Arguments for deleting a persistent static route. The layout matches the rtmroute module, except
''' that the third item uses name= and is marked required.
''' </summary>
Module Routing_IP_Delete_PersistentRoute

    ''' <summary>
    ''' Called from the Routing_IP_Delete menu for its "persistentroute" entry.
    ''' </summary>
    Function InitializeNetshRoutingIPDeletePersistentRouteData() As MyCommandItemCollection

        With InitializeNetshRoutingIPDeletePersistentRouteData
            .Count = 5
            ReDim .Item(4)
            .ExtractDataOfSelectedItemOnly = False

            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            With .Item(0) 'mandatory

                .Index = 0
                .DisplayName = "Destination Address"
                .Switch = "dest="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 6


            End With

            With .Item(1) 'mandatory

                .Index = 1
                .DisplayName = "Destination Mask"
                .Switch = "mask="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7


            End With

            ' Interface Name joins shared group 43 and the NicName browse dialog type like the
            ' other interface items. Here IsRequired is set.
            With .Item(2) 'mandatory

                .Index = 2
                .DisplayName = "Interface Name"
                .Switch = "name="
                .SharedValuesGroupIndex = 43
                .ConcatenateTextValueToPrevText = True
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8


            End With

            ' Optional next hop at position 9. It uses the group 2 background color, as in the
            ' rtmroute module.
            With .Item(3) 'optional

                .Index = 3
                .DisplayName = "Next Hop"
                .Switch = "nhop="
                .InputControlType = InputControlTypeEnum.TextBox
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .SyntaxPosition = 9


            End With

            'Common for all subcommands
            With .Item(4) 'optional

                .Index = 4
                .DisplayName = "Help"
                ' The help switch "/?" at position 10 comes after all four route arguments.
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 10


            End With

        End With

    End Function


End Module

''' <summary>
''' Arguments for deleting a preference level: one required protocol picked from a fixed list, plus
''' help.
''' </summary>
Module Routing_IP_Delete_PreferenceForProtocol

    ''' <summary>
    ''' Called from the Routing_IP_Delete menu for its "preferenceforprotocol" entry.
    ''' </summary>
    Function InitializeNetshRoutingIPDeletePreferenceForProtocolData() As MyCommandItemCollection


        With InitializeNetshRoutingIPDeletePreferenceForProtocolData
            .Count = 2
            ReDim .Item(1)
            .ExtractDataOfSelectedItemOnly = False

            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            With .Item(0) 'mandatory
                'Example usages:                netsh routing ip delete preferenceforprotocol proto=Auto-Static

                .Index = 0
                .DisplayName = "Protocol"
                .Switch = "proto="
                ' The protocol is chosen from a combo box instead of typed in, so the value comes
                ' from the ComboBoxItems list below.
                .InputControlType = InputControlTypeEnum.ComboBox
                ' Seven choices, slots 0 to 6. The ComboBoxItems count must match the array size
                ' in the same way the item count does.
                ReDim .ComboBoxItems.Item(6)
                .ComboBoxItems.Count = 7

                ' Each choice pairs a DisplayName with a Switch string. For example, picking
                ' "Auto-Static" supplies "autostatic" as the switch text.
                .ComboBoxItems.Item(0).DisplayName = "Auto-Static"
                .ComboBoxItems.Item(0).Switch = "autostatic"

                .ComboBoxItems.Item(1).DisplayName = "Local"
                .ComboBoxItems.Item(1).Switch = "local"

                .ComboBoxItems.Item(2).DisplayName = "Network Management"
                .ComboBoxItems.Item(2).Switch = "netmgmt"

                .ComboBoxItems.Item(3).DisplayName = "Non dial on demand"
                .ComboBoxItems.Item(3).Switch = "nondod"

                .ComboBoxItems.Item(4).DisplayName = "OSPF"
                .ComboBoxItems.Item(4).Switch = "ospf"

                .ComboBoxItems.Item(5).DisplayName = "RIP"
                .ComboBoxItems.Item(5).Switch = "rip"

                .ComboBoxItems.Item(6).DisplayName = "Static"
                .ComboBoxItems.Item(6).Switch = "static"

                ' Required, and placed at position 6, directly after the subcommand word.
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 6


            End With

            'Common for all subcommands
            With .Item(1) 'optional
                'Example usages:                netsh routing ip delete preferenceforprotocol ?

                .Index = 1
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 7

            End With

        End With

    End Function

End Module

Module Routing_IP_Delete


    ''' <summary>
    ''' The menu for "routing ip delete". Each of its eight entries names a subcommand and holds a
    ''' collection built by calling that subcommand's initializer. All eight sit at position 5.
    ''' </summary>
    Public Function InitializeNetshRoutingIPDeleteData() As MyCommandItemCollection

        With InitializeNetshRoutingIPDeleteData
            ' Eight slots, 0 to 7, matching the Count of 8 on the next line.
            ReDim .Item(7)
            .Count = 8
            ' Set True here, as in the other menu collections in this file. The leaf collections
            ' set it False.
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            .Item(0).DisplayName = "Boundary"
            .Item(0).FullName = "Multicast Scope Boundary "
            .Item(0).Switch = "boundary"
            ' Every subcommand word takes position 5, the word after "delete" in "netsh routing ip
            ' delete". The children then start their arguments at 6.
            .Item(0).SyntaxPosition = 5
            .Item(0).Index = 0
            ' The child collection is built eagerly here. Calling this function runs every child
            ' initializer once, so each call gives a fresh tree.
            .Item(0).SubCommandsCollection = Routing_IP_Delete_Boundary.InitializeNetshRoutingIPDeleteBoundaryData

            .Item(1).DisplayName = "Filter"
            .Item(1).FullName = "Packet Filter"
            .Item(1).Switch = "filter"
            .Item(1).SyntaxPosition = 5
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = Routing_IP_Delete_Filter.InitializeNetshRoutingIPDeleteFilterData

            .Item(2).DisplayName = "Interface"
            .Item(2).FullName = "IP Forwarding for an Interface"
            .Item(2).Switch = "interface"
            .Item(2).SyntaxPosition = 5
            .Item(2).Index = 2
            .Item(2).SubCommandsCollection = Routing_IP_Delete_Interface.InitializeNetshRoutingIPDeleteInterfaceData

            .Item(3).DisplayName = "Persistent route"
            .Item(3).FullName = "Persistent Static Route"
            .Item(3).Switch = "persistentroute"
            .Item(3).SyntaxPosition = 5
            .Item(3).Index = 3
            .Item(3).SubCommandsCollection = Routing_IP_Delete_PersistentRoute.InitializeNetshRoutingIPDeletePersistentRouteData

            .Item(4).DisplayName = "Pref for protocol"
            .Item(4).FullName = "Preference Level of a Specified Routing Protocol"
            .Item(4).Switch = "preferenceforprotocol"
            .Item(4).SyntaxPosition = 5
            .Item(4).Index = 4
            .Item(4).SubCommandsCollection = Routing_IP_Delete_PreferenceForProtocol.InitializeNetshRoutingIPDeletePreferenceForProtocolData

            .Item(5).DisplayName = "RTM route"
            .Item(5).FullName = "Non-Persistent Network Management Route or Next Hop Count"
            .Item(5).Switch = "rtmroute"
            .Item(5).SyntaxPosition = 5
            .Item(5).Index = 5
            ' The "rtmroute" entry is filled by the NonPersitentRoute initializer, spelled as its
            ' module name stands.
            .Item(5).SubCommandsCollection = Routing_IP_Delete_NonPersitentRoute.InitializeNetshRoutingIPDeleteNonPersitentRouteData

            ' This entry sets no FullName, unlike the six entries before it.
            .Item(6).DisplayName = "Multicast scope"
            .Item(6).Switch = "scope"
            .Item(6).SyntaxPosition = 5
            .Item(6).Index = 6
            .Item(6).SubCommandsCollection = Routing_IP_Delete_MulticastScope.InitializeNetshRoutingIPDeleteMulticastScopeData

            ' The help entry is the only item in this menu with no SubCommandsCollection.
            .Item(7).DisplayName = "Help"
            .Item(7).Switch = "help"
            .Item(7).SyntaxPosition = 5
            .Item(7).Index = 7
            ' ExecuteOnDBLClick is set on this entry and on every other help item in this file.
            .Item(7).ExecuteOnDBLClick = True

        End With
    End Function

End Module

''' <summary>
''' Arguments for adding a server to the DHCP relay list: one required server address plus help.
''' </summary>
Module Routing_IP_DHCPRelay_Add_DHCPServer

    ''' <summary>
    ''' Called from the Routing_IP_DHCPRelay_Add menu for its "dhcpserver" entry.
    ''' </summary>
    Function InitializeNetshRoutingIPDHCPRelayAddDHCPServerData() As MyCommandItemCollection


        With InitializeNetshRoutingIPDHCPRelayAddDHCPServerData
            .Count = 2
            ReDim .Item(1)
            .ExtractDataOfSelectedItemOnly = False

            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            ' The leaf collections in the DHCP relay part, unlike those under Routing_IP_Delete,
            ' set ParentName to a readable name for the command.
            .ParentName = "Netsh routing DHCPRelay Add DHCPServer"

            With .Item(0) 'mandatory

                .Index = 0
                .DisplayName = "Server"
                .Switch = "server="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Counting from 1, the words netsh, routing, ip, dhcprelay, add and dhcpserver
                ' take positions 1 to 6, so server= sits at 7. That is one deeper than the IP
                ' delete leaves.
                .SyntaxPosition = 7


            End With

            With .Item(1) 'optional
                'Example usages:               netsh routing DHCPRelay add DHCPServer server=192.168.0.1

                .Index = 1
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Help at position 8 follows the single server argument.
                .SyntaxPosition = 8

            End With

        End With

    End Function

End Module

''' <summary>
''' Arguments for enabling the DHCP relay agent on an interface: one required interface name plus
''' help.
''' </summary>
Module Routing_IP_DHCPRelay_Add_Interface

    ''' <summary>
    ''' Called from the Routing_IP_DHCPRelay_Add menu for its "interface" entry.
    ''' </summary>
    Function InitializeNetshRoutingIPDHCPRelayAddInterfaceData() As MyCommandItemCollection


        With InitializeNetshRoutingIPDHCPRelayAddInterfaceData
            .Count = 2
            ReDim .Item(1)
            .ExtractDataOfSelectedItemOnly = False

            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh routing DHCPRelay Add Interface"

            With .Item(0) 'mandatory
                'Example usages:                netsh routing DHCPRelay add Interface name=”name” [relaymode=UnicastOnly| BroadcastOnly]

                .Index = 0
                .DisplayName = "Interface Name"
                .Switch = "name="
                ' Uses the same group number 43 as every other interface-name item in this file.
                .SharedValuesGroupIndex = 43
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .AutoQuote = True
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7

            End With

            With .Item(1) 'optional
                'Example usages:                netsh routing DHCPRelay add Interface ?

                .Index = 1
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 9


            End With

        End With

    End Function

End Module

''' <summary>
''' The menu for DHCP relay add. It has two subcommands that each build a leaf, and a help entry.
''' </summary>
Module Routing_IP_DHCPRelay_Add

    ''' <summary>
    ''' Builds both child leaves right away through their initializers and stores them in
    ''' SubCommandsCollection.
    ''' </summary>
    Function InitializeNetshRoutingIPDHCPRelayAddData() As MyCommandItemCollection
        With InitializeNetshRoutingIPDHCPRelayAddData
            ' Three slots, 0 to 2, for dhcpserver, interface and help.
            ReDim .Item(2)
            .Count = 3
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            ' Unlike the leaf collections' ParentName values, this menu's ParentName has no
            ' DHCPRelay or Add words in it.
            .ParentName = "Netsh Routing"

            .Item(0).DisplayName = "DHCP server"
            .Item(0).FullName = "Add a DHCP Server to List of DHCP Servers Whose Messages Will be Forwarded by DHCP Relay Agent"
            .Item(0).Switch = "dhcpserver"
            ' Subcommand words here sit at position 6 because "dhcprelay" and "add" take positions
            ' 4 and 5.
            .Item(0).SyntaxPosition = 6
            .Item(0).Index = 0
            .Item(0).SubCommandsCollection = Routing_IP_DHCPRelay_Add_DHCPServer.InitializeNetshRoutingIPDHCPRelayAddDHCPServerData

            .Item(1).DisplayName = "Interface"
            .Item(1).FullName = "Enable DHCP Relay Agent on the Specified Interface"
            .Item(1).Switch = "interface"
            .Item(1).SyntaxPosition = 6
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = Routing_IP_DHCPRelay_Add_Interface.InitializeNetshRoutingIPDHCPRelayAddInterfaceData


            .Item(2).DisplayName = "Help"
            ' This menu's help entry uses "?" as its switch, where the IP delete menu uses "help".
            .Item(2).Switch = "?"
            .Item(2).SyntaxPosition = 6
            .Item(2).Index = 2
            .Item(2).ExecuteOnDBLClick = True

        End With
    End Function

End Module
''' <summary>
''' Arguments for removing a server from the DHCP relay list. It mirrors the add-server leaf, with a
''' different ParentName.
''' </summary>
Module Routing_IP_DHCPRelay_Delete_DHCPServer

    ''' <summary>
    ''' Called from the Routing_IP_DHCPRelay_Delete menu for its "dhcpserver" entry.
    ''' </summary>
    Function InitializeNetshRoutingIPDHCPRelayDeleteDHCPServerData() As MyCommandItemCollection


        With InitializeNetshRoutingIPDHCPRelayDeleteDHCPServerData
            .Count = 2
            ReDim .Item(1)
            .ExtractDataOfSelectedItemOnly = False

            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh routing DHCPRelay Delete DHCPServer"

            With .Item(0) 'mandatory
                'Example usages:                netsh routing DHCPRelay delete DHCPServer server=192.168.0.1

                .Index = 0
                .DisplayName = "Server"
                .Switch = "server="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Same position 7 as in the add leaf, since "delete" takes the place of "add" at
                ' position 5.
                .SyntaxPosition = 7


            End With

            With .Item(1) 'optional
                'Example usages:               netsh routing DHCPRelay delete DHCPServer ?

                .Index = 1
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 8


            End With

        End With

    End Function

End Module

''' <summary>
''' Arguments for disabling the DHCP relay agent on an interface. It mirrors the add-interface leaf.
''' </summary>
Module Routing_IP_DHCPRelay_Delete_Interface

    ''' <summary>
    ''' Called from the Routing_IP_DHCPRelay_Delete menu for its "interface" entry.
    ''' </summary>
    Function InitializeNetshRoutingIPDHCPRelayDeleteInterfaceData() As MyCommandItemCollection


        With InitializeNetshRoutingIPDHCPRelayDeleteInterfaceData
            .Count = 2
            ReDim .Item(1)
            .ExtractDataOfSelectedItemOnly = False

            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            ' Unlike the add-interface leaf, this ParentName includes the word IP.
            .ParentName = "Netsh routing IP DHCPRelay Delete Interface"

            With .Item(0) 'mandatory
                'Example usages:                netsh routing IP DHCPRelay delete Interface [name =] name

                .Index = 0
                .DisplayName = "Interface Name"
                .Switch = "name="
                ' Shares group 43 and the NicName browse dialog type with the other interface-name
                ' items.
                .SharedValuesGroupIndex = 43
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7

            End With

            With .Item(1) 'optional
                'Example usages:                netsh routing IP DHCPRelay delete Interface ?

                .Index = 1
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 9


            End With

        End With

    End Function

End Module

''' <summary>
''' The menu for DHCP relay delete. It has the same three-entry shape as the add menu.
''' </summary>
Module Routing_IP_DHCPRelay_Delete

    ''' <summary>
    ''' Each call builds fresh copies of both delete leaves through their initializers.
    ''' </summary>
    Function InitializeNetshRoutingIPDHCPRelayDeleteData() As MyCommandItemCollection
        With InitializeNetshRoutingIPDHCPRelayDeleteData
            ReDim .Item(2)
            .Count = 3
            ' A menu collection, so this is set True and IsEndOfBranch is left unset.
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh Routing"


            .Item(0).DisplayName = "DHCP server"
            .Item(0).FullName = "Delete a DHCP Server from the List of DHCP Servers Whose Messages Will be Forwarded by DHCP Relay Agent"
            .Item(0).Switch = "dhcpserver"
            .Item(0).SyntaxPosition = 6
            .Item(0).Index = 0
            .Item(0).SubCommandsCollection = Routing_IP_DHCPRelay_Delete_DHCPServer.InitializeNetshRoutingIPDHCPRelayDeleteDHCPServerData

            .Item(1).DisplayName = "Interface"
            .Item(1).FullName = "Disable DHCP Relay Agent on the Specified Interface"
            .Item(1).Switch = "interface"
            .Item(1).SyntaxPosition = 6
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = Routing_IP_DHCPRelay_Delete_Interface.InitializeNetshRoutingIPDHCPRelayDeleteInterfaceData


            .Item(2).DisplayName = "Help"
            ' Help uses "?", as in the add menu.
            .Item(2).Switch = "?"
            .Item(2).SyntaxPosition = 6
            .Item(2).Index = 2
            .Item(2).ExecuteOnDBLClick = True

        End With
    End Function

End Module

''' <summary>
''' Arguments for setting the DHCP relay global logging level, chosen from a combo box, plus help.
''' </summary>
Module Routing_IP_DHCPRelay_Set_Global

    ''' <summary>
    ''' Builds a leaf collection with two items, the loglevel combo box and help.
    ''' </summary>
    Function InitializeNetshRoutingIPDHCPRelaySetGlobalData() As MyCommandItemCollection


        With InitializeNetshRoutingIPDHCPRelaySetGlobalData
            .Count = 2
            ReDim .Item(1)
            .ExtractDataOfSelectedItemOnly = False

            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh routing IP DHCPRelay Set Global"

            With .Item(0) 'mandatory
                'Example usages:                netsh routing IP DHCPRelay Set Global [loglevel=level]

                .Index = 0
                .DisplayName = "Logging level"
                .Switch = "loglevel="
                ' The level comes from the four ComboBoxItems below, and AutoQuote is also set.
                .InputControlType = InputControlTypeEnum.ComboBox
                .AutoQuote = True
                ' Count is set before the ReDim here, while the protocol module does the reverse.
                ' Either order works as long as 4 matches slots 0 to 3.
                .ComboBoxItems.Count = 4
                ReDim .ComboBoxItems.Item(3)
                .ComboBoxItems.Item(0).DisplayName = "None"
                ' Each level's Switch is the lowercase form of its DisplayName. For example,
                ' "Warn" gives "warn".
                .ComboBoxItems.Item(0).Switch = "none"
                .ComboBoxItems.Item(1).DisplayName = "Error"
                .ComboBoxItems.Item(1).Switch = "error"
                .ComboBoxItems.Item(2).DisplayName = "Warn"
                .ComboBoxItems.Item(2).Switch = "warn"
                .ComboBoxItems.Item(3).DisplayName = "Info"
                .ComboBoxItems.Item(3).Switch = "info"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7

            End With

            With .Item(1) 'optional
                'Example usages:                netsh routing IP DHCPRelay Set Global ?

                .Index = 1
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 8


            End With

        End With

    End Function

End Module
