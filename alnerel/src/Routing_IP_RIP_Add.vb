''' <summary>
''' Argument list for adding an accept filter: interface name, address pair, then help.
''' </summary>
Module Routing_IP_RIP_Add_AcceptFilter
    ''' <summary>
    ''' Syntax positions by depth below netsh, used by the RIP and OSPF builders.
    ''' </summary>
    Public Enum CommandSyntaxChildLevelTab
        _5_LevelsTab_ = 5
        _6_LevelsTab_ = 6
        _7_LevelsTab_ = 7
        _8_LevelsTab_ = 8
        _9_LevelsTab_ = 9
        _10_LevelsTab_ = 10
        _11_LevelsTab_ = 11
        _12_LevelsTab_ = 12
        _13_LevelsTab_ = 13
        _14_LevelsTab_ = 14
        _15_LevelsTab_ = 15
        _16_LevelsTab_ = 16
        _17_LevelsTab_ = 17
        _18_LevelsTab_ = 18
        _19_LevelsTab_ = 19
        _20_LevelsTab_ = 20
        _21_LevelsTab_ = 21
    End Enum
    '-----------------------------------------------------------------------
    Function InitializeNetshRoutingIPRIPAddAcceptFilterData() As MyCommandItemCollection
        Dim aNetshRoutingIPRIPAddAcceptFilterItemCollection As MyCommandItemCollection
        With aNetshRoutingIPRIPAddAcceptFilterItemCollection
            ' Count 3 matches ReDim .Item(2), slots 0 to 2. Both must change together when an
            ' argument is added or removed.
            .Count = 3
            ReDim .Item(2)
            ' Argument lists set this to False, while the menu collections above them set it to
            ' True.
            .ExtractDataOfSelectedItemOnly = False
            ' This marks the collection as the last level of its branch, so it holds arguments
            ' rather than further submenus.
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh routing IP RIP Add AcceptFilter"

            '1st argument
            With .Item(0)
                .Index = 0
                .DisplayName = "Interface Name"
                .Switch = "name="
                'This item belongs to Shared Items Group with Index = 43
                .SharedValuesGroupIndex = 43
                .InputControlType = InputControlTypeEnum.TextBox
                'This sets the browse dialog that must be displayed
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .AutoQuote = True
                ' Only the interface name and address pair are required here. The help item is
                ' never marked required.
                .IsRequired = True
                'Since the previous item (0) does not end with a space
                'we need to concatenate the next item (1) to it
                'so that the resulting string will contain both items separated by a space
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' SyntaxPosition rises by one per argument, starting at 7, one level below the Add
                ' menu entries at 6.
                .SyntaxPosition = CommandSyntaxChildLevelTab._7_LevelsTab_
            End With

            '2nd argument
            With .Item(1)
                .Index = 1
                .DisplayName = "Address Pair"
                .Switch = "addr="
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                'Since the previous item (0) does not end with a space
                'we need to concatenate the next item (1) to it
                'so that the resulting string will contain both items separated by a space
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CommandSyntaxChildLevelTab._8_LevelsTab_
            End With

            '3rd argument
            With .Item(2)
                .Index = 2
                .DisplayName = "Help"
                ' The argument lists use /? for help, whereas the menu-level help entries use ?.
                .Switch = "/?"
                'Execute this command if double-clicked
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                ' The help item takes the help colour instead of a group colour and sits at the
                ' highest syntax position in its list.
                .IsHelpItem = True
                .SyntaxPosition = CommandSyntaxChildLevelTab._9_LevelsTab_
            End With
        End With
        InitializeNetshRoutingIPRIPAddAcceptFilterData = aNetshRoutingIPRIPAddAcceptFilterItemCollection
    End Function
    '-----------------------------------------------------------------------
End Module

''' <summary>
''' Same layout as the accept filter list. Keep the two in step when an argument changes in either
''' one.
''' </summary>
Module Routing_IP_RIP_Add_AnnounceFilter
    '-----------------------------------------------------------------------
    Function InitializeNetshRoutingIPRIPAddAnnounceFilterData() As MyCommandItemCollection
        Dim aNetshRoutingIPRIPAddAnnounceFilterItemCollection As MyCommandItemCollection
        With aNetshRoutingIPRIPAddAnnounceFilterItemCollection
            ' Three slots, 0 to 2, matching the ReDim below.
            .Count = 3
            ReDim .Item(2)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh routing IP RIP Add AnnounceFilter"

            '1st argument
            With .Item(0)
                .Index = 0
                .DisplayName = "Interface Name"
                .Switch = "name="
                'This item belongs to Shared Items Group with Index = 43
                .SharedValuesGroupIndex = 43
                .InputControlType = InputControlTypeEnum.TextBox
                'This sets the browse dialog that must be displayed
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .AutoQuote = True
                .IsRequired = True
                'Since the previous item (0) does not end with a space
                'we need to concatenate the next item (1) to it
                'so that the resulting string will contain both items separated by a space
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CommandSyntaxChildLevelTab._7_LevelsTab_
            End With

            '2nd argument
            With .Item(1)
                .Index = 1
                .DisplayName = "Address Pair"
                .Switch = "addr="
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                'Since the previous item (0) does not end with a space
                'we need to concatenate the next item (1) to it
                'so that the resulting string will contain both items separated by a space
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CommandSyntaxChildLevelTab._8_LevelsTab_
            End With

            '3rd argument
            With .Item(2)
                .Index = 2
                .DisplayName = "Help"
                .Switch = "/?"
                'Execute this command if double-clicked
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = CommandSyntaxChildLevelTab._9_LevelsTab_
            End With
        End With
        InitializeNetshRoutingIPRIPAddAnnounceFilterData = aNetshRoutingIPRIPAddAnnounceFilterItemCollection
    End Function
    '-----------------------------------------------------------------------
End Module

''' <summary>
''' Arguments for adding RIP to an interface: the required name first, then optional settings, the
''' password, and help last at Index 14.
''' </summary>
Module Routing_IP_RIP_Add_Interface
    '-----------------------------------------------------------------------
    Function InitializeNetshRoutingIPRIPAddInterfaceData() As MyCommandItemCollection
        Dim aNetshRoutingIPRIPAddInterfaceItemCollection As MyCommandItemCollection
        With aNetshRoutingIPRIPAddInterfaceItemCollection
            ' Count 15 pairs with ReDim .Item(14). Adding an argument means raising both and
            ' shifting Index and SyntaxPosition of every item after it.
            .Count = 15
            ReDim .Item(14)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh routing IP RIP Add Interface"

            '1st argument
            With .Item(0)
                .Index = 0
                .DisplayName = "Interface Name"
                .Switch = "name="
                'This item belongs to Shared Items Group with Index = 43
                .SharedValuesGroupIndex = 43
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                ' Only the interface name is required in this list. Every other argument may be
                ' left out.
                .IsRequired = True
                'This sets the browse dialog that must be displayed
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                'Since the previous item (0) does not end with a space
                'we need to concatenate the next item (1) to it
                'so that the resulting string will contain both items separated by a space
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Positions run 7 through 21 across the fifteen items, one step per argument.
                .SyntaxPosition = CommandSyntaxChildLevelTab._7_LevelsTab_
            End With

            '2nd argument
            With .Item(1)
                .Index = 1
                .DisplayName = "Metric"
                .Switch = "metric="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                'Since the previous item (0) does not end with a space
                'we need to concatenate the next item (1) to it
                'so that the resulting string will contain both items separated by a space
                .ConcatenateTextValueToPrevText = True
                ' Background colours group related options: name, metric and update mode share
                ' group 1.
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CommandSyntaxChildLevelTab._8_LevelsTab_
            End With

            '3rd argument
            With .Item(2)
                .Index = 2
                .DisplayName = "Update Mode"
                .Switch = "updatemode="
                .InputControlType = InputControlTypeEnum.ComboBox
                .AutoQuote = True
                'Prepare combo box list of values
                .ComboBoxItems.Count = 2
                ReDim .ComboBoxItems.Item(1)
                ' DisplayName is the label in the list, and Switch holds the value token, so On
                ' Demand maps to demand.
                .ComboBoxItems.Item(0).DisplayName = "On Demand"
                .ComboBoxItems.Item(0).Switch = "demand"
                .ComboBoxItems.Item(1).DisplayName = "Periodic"
                .ComboBoxItems.Item(1).Switch = "periodic"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CommandSyntaxChildLevelTab._9_LevelsTab_
            End With

            '4th argument
            With .Item(3)
                .Index = 3
                .DisplayName = "Announce"
                .Switch = "announce="
                .InputControlType = InputControlTypeEnum.ComboBox
                .AutoQuote = True
                'Prepare combo box list of values
                .ComboBoxItems.Count = 4
                ReDim .ComboBoxItems.Item(3)
                .ComboBoxItems.Item(0).DisplayName = "None"
                .ComboBoxItems.Item(0).Switch = "none"
                .ComboBoxItems.Item(1).DisplayName = "RIPv1"
                .ComboBoxItems.Item(1).Switch = "rip1"
                .ComboBoxItems.Item(2).DisplayName = "RIPv1Compatible"
                .ComboBoxItems.Item(2).Switch = "rip1compat"
                .ComboBoxItems.Item(3).DisplayName = "RIPv2"
                .ComboBoxItems.Item(3).Switch = "rip2"
                .ConcatenateTextValueToPrevText = True
                ' Announce and Accept form colour group 2.
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .SyntaxPosition = CommandSyntaxChildLevelTab._10_LevelsTab_
            End With

            '5th argument
            With .Item(4)
                .Index = 4
                .DisplayName = "Accept"
                .Switch = "accept="
                .InputControlType = InputControlTypeEnum.ComboBox
                .AutoQuote = True
                'Prepare combo box list of values
                .ComboBoxItems.Count = 4
                ReDim .ComboBoxItems.Item(3)
                .ComboBoxItems.Item(0).DisplayName = "None"
                .ComboBoxItems.Item(0).Switch = "none"
                .ComboBoxItems.Item(1).DisplayName = "RIPv1"
                .ComboBoxItems.Item(1).Switch = "rip1"
                .ComboBoxItems.Item(2).DisplayName = "RIPv1 and RIPv2"
                .ComboBoxItems.Item(2).Switch = "rip1rip2"
                .ComboBoxItems.Item(3).DisplayName = "RIPv2"
                .ComboBoxItems.Item(3).Switch = "rip2"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .SyntaxPosition = CommandSyntaxChildLevelTab._11_LevelsTab_
            End With

            '6th argument
            With .Item(5)
                .Index = 5
                .DisplayName = "ExpireInterval"
                .Switch = "expire="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                'Since the previous item (0) does not end with a space
                'we need to concatenate the next item (1) to it
                'so that the resulting string will contain both items separated by a space
                .ConcatenateTextValueToPrevText = True
                ' The three intervals, expire, remove and update, form colour group 3.
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = CommandSyntaxChildLevelTab._12_LevelsTab_
            End With

            '7th argument
            With .Item(6)
                .Index = 6
                .DisplayName = "Remove Interval"
                .Switch = "remove="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                'Since the previous item (0) does not end with a space
                'we need to concatenate the next item (1) to it
                'so that the resulting string will contain both items separated by a space
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = CommandSyntaxChildLevelTab._13_LevelsTab_
            End With

            '8th argument
            With .Item(7)
                .Index = 7
                .DisplayName = "Update Interval"
                .Switch = "update="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                'Since the previous item (0) does not end with a space
                'we need to concatenate the next item (1) to it
                'so that the resulting string will contain both items separated by a space
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
                .SyntaxPosition = CommandSyntaxChildLevelTab._14_LevelsTab_
            End With

            '9th argument
            With .Item(8)
                .Index = 8
                .DisplayName = "Authorization Mode"
                .Switch = "authmode="
                .InputControlType = InputControlTypeEnum.ComboBox
                .AutoQuote = True
                'Prepare combo box list of values
                .ComboBoxItems.Count = 2
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Item(0).DisplayName = "No Authorization"
                .ComboBoxItems.Item(0).Switch = "authnone"
                .ComboBoxItems.Item(1).DisplayName = "Password Authorization"
                .ComboBoxItems.Item(1).Switch = "authsimplepassword"
                .ConcatenateTextValueToPrevText = True
                ' Authorization mode, tag and unicast form colour group 4.
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
                .SyntaxPosition = CommandSyntaxChildLevelTab._15_LevelsTab_
            End With

            '10th argument
            With .Item(9)
                .Index = 9
                .DisplayName = "Tag"
                .Switch = "tag="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                'Since the previous item (0) does not end with a space
                'we need to concatenate the next item (1) to it
                'so that the resulting string will contain both items separated by a space
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
                .SyntaxPosition = CommandSyntaxChildLevelTab._16_LevelsTab_
            End With

            '11th argument
            With .Item(10)
                .Index = 10
                .DisplayName = "Unicast"
                .Switch = "unicast="
                .InputControlType = InputControlTypeEnum.ComboBox
                .AutoQuote = True
                'Prepare combo box list of values
                .ComboBoxItems.Count = 3
                ReDim .ComboBoxItems.Item(2)
                .ComboBoxItems.Item(0).DisplayName = "Also use Unicast Mode"
                .ComboBoxItems.Item(0).Switch = "also"
                .ComboBoxItems.Item(1).DisplayName = "Only use Unicast Mode"
                .ComboBoxItems.Item(1).Switch = "only"
                .ComboBoxItems.Item(2).DisplayName = "Disable Unicast Mode"
                .ComboBoxItems.Item(2).Switch = "disable"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
                .SyntaxPosition = CommandSyntaxChildLevelTab._17_LevelsTab_
            End With

            '12th argument
            With .Item(11)
                .Index = 11
                .DisplayName = "Accept Filter Mode"
                .Switch = "accfiltmode="
                .InputControlType = InputControlTypeEnum.ComboBox
                .AutoQuote = True
                'Prepare combo box list of values
                .ComboBoxItems.Count = 3
                ReDim .ComboBoxItems.Item(2)
                .ComboBoxItems.Item(0).DisplayName = "Include"
                .ComboBoxItems.Item(0).Switch = "include"
                .ComboBoxItems.Item(1).DisplayName = "Exclude"
                .ComboBoxItems.Item(1).Switch = "exclude"
                .ComboBoxItems.Item(2).DisplayName = "Disable"
                .ComboBoxItems.Item(2).Switch = "disable"
                .ConcatenateTextValueToPrevText = True
                ' The two filter modes form colour group 5.
                .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
                .SyntaxPosition = CommandSyntaxChildLevelTab._18_LevelsTab_
            End With

            '13th argument
            With .Item(12)
                .Index = 12
                .DisplayName = "Announce Filter Mode"
                .Switch = "annfiltmode="
                .InputControlType = InputControlTypeEnum.ComboBox
                .AutoQuote = True
                'Prepare combo box list of values
                .ComboBoxItems.Count = 3
                ReDim .ComboBoxItems.Item(2)
                .ComboBoxItems.Item(0).DisplayName = "Include"
                .ComboBoxItems.Item(0).Switch = "include"
                .ComboBoxItems.Item(1).DisplayName = "Exclude"
                .ComboBoxItems.Item(1).Switch = "exclude"
                .ComboBoxItems.Item(2).DisplayName = "Disable"
                .ComboBoxItems.Item(2).Switch = "disable"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_5_BackgroundColoR_
                .SyntaxPosition = CommandSyntaxChildLevelTab._19_LevelsTab_
            End With

            '14th argument
            With .Item(13)
                .Index = 13
                .DisplayName = "Password"
                .Switch = "password="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                ' Uses the password input kind instead of plain text, yet keeps AutoQuote like the
                ' other text arguments.
                .IsPassword = True
                'Since the previous item (0) does not end with a space
                'we need to concatenate the next item (1) to it
                'so that the resulting string will contain both items separated by a space
                .ConcatenateTextValueToPrevText = True
                ' The password stands alone in colour group 6.
                .PermanentBgColor = globalItemGroup_6_BackgroundColoR_
                .SyntaxPosition = CommandSyntaxChildLevelTab._20_LevelsTab_
            End With

            '15th argument
            With .Item(14)
                .Index = 14
                .DisplayName = "Help"
                .Switch = "/?"
                'Execute this command if double-clicked
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Position 21 follows the password at 20, keeping help last.
                .SyntaxPosition = CommandSyntaxChildLevelTab._21_LevelsTab_
            End With
        End With
        InitializeNetshRoutingIPRIPAddInterfaceData = aNetshRoutingIPRIPAddInterfaceItemCollection
    End Function
    '-----------------------------------------------------------------------
End Module

''' <summary>
''' Same shape as the filter lists, except the second argument is a single Address instead of an
''' address pair.
''' </summary>
Module Routing_IP_RIP_Add_Neighbor
    '-----------------------------------------------------------------------
    Function InitializeNetshRoutingIPRIPAddNeighborData() As MyCommandItemCollection
        Dim aNetshRoutingIPRIPAddNeighborItemCollection As MyCommandItemCollection
        With aNetshRoutingIPRIPAddNeighborItemCollection
            ' Count 3 pairs with ReDim .Item(2).
            .Count = 3
            ReDim .Item(2)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh routing IP RIP Add Neighbor"

            '1st argument
            With .Item(0)
                .Index = 0
                .DisplayName = "Interface Name"
                .Switch = "name="
                'This item belongs to Shared Items Group with Index = 43
                .SharedValuesGroupIndex = 43
                .InputControlType = InputControlTypeEnum.TextBox
                'This sets the browse dialog that must be displayed
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .AutoQuote = True
                .IsRequired = True
                'Since the previous item (0) does not end with a space
                'we need to concatenate the next item (1) to it
                'so that the resulting string will contain both items separated by a space
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CommandSyntaxChildLevelTab._7_LevelsTab_
            End With

            '2nd argument
            With .Item(1)
                .Index = 1
                .DisplayName = "Address"
                .Switch = "addr="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                ' Both the interface name and the neighbour address are required.
                .IsRequired = True
                'Since the previous item (0) does not end with a space
                'we need to concatenate the next item (1) to it
                'so that the resulting string will contain both items separated by a space
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CommandSyntaxChildLevelTab._8_LevelsTab_
            End With

            '3rd argument
            With .Item(2)
                .Index = 2
                .DisplayName = "Help"
                .Switch = "/?"
                'Execute this command if double-clicked
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = CommandSyntaxChildLevelTab._9_LevelsTab_
            End With
        End With
        InitializeNetshRoutingIPRIPAddNeighborData = aNetshRoutingIPRIPAddNeighborItemCollection
    End Function
    '-----------------------------------------------------------------------
End Module

''' <summary>
''' Only one argument, the peer server, plus help. No interface name is asked for here.
''' </summary>
Module Routing_IP_RIP_Add_PeerFilter
    '-----------------------------------------------------------------------
    Function InitializeNetshRoutingIPRIPAddPeerFilterData() As MyCommandItemCollection
        Dim aNetshRoutingIPRIPAddPeerFilterItemCollection As MyCommandItemCollection
        With aNetshRoutingIPRIPAddPeerFilterItemCollection
            ' Count 2 pairs with ReDim .Item(1), slots 0 and 1.
            .Count = 2
            ReDim .Item(1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh routing IP RIP Add PeerFilter"

            '1st argument
            With .Item(0)
                .Index = 0
                .DisplayName = "Server"
                .Switch = "server="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                ' The server is the only required value in this list.
                .IsRequired = True
                'Since the previous item (0) does not end with a space
                'we need to concatenate the next item (1) to it
                'so that the resulting string will contain both items separated by a space
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CommandSyntaxChildLevelTab._7_LevelsTab_
            End With

            '2nd argument
            With .Item(1)
                .Index = 1
                .DisplayName = "Help"
                .Switch = "/?"
                'Execute this command if double-clicked
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = CommandSyntaxChildLevelTab._9_LevelsTab_
            End With
        End With
        InitializeNetshRoutingIPRIPAddPeerFilterData = aNetshRoutingIPRIPAddPeerFilterItemCollection
    End Function
    '-----------------------------------------------------------------------
End Module

''' <summary>
''' Top RIP Add menu. Each entry builds its argument list as soon as this menu is built.
''' </summary>
Module Routing_IP_RIP_Add
    '-----------------------------------------------------------------------
    Function InitializeNetshRoutingIPRIPAddData() As MyCommandItemCollection
        Dim aNetshRoutingIPRIPAddItemCollection As MyCommandItemCollection
        With aNetshRoutingIPRIPAddItemCollection
            ' Six entries, slots 0 to 5, so Count is 6. Help stays last.
            ReDim .Item(5)
            .Count = 6
            ' True at this menu level, as in the OSPF menus, against False in the argument lists
            ' below.
            .ExtractDataOfSelectedItemOnly = True
            ' -1 means no entry starts out selected.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh Routing IP RIP Add"

            '1
            .Item(0).DisplayName = "Accept filter"
            .Item(0).FullName = "acceptance filter for routes received on an interface"
            .Item(0).Switch = "acceptfilter"
            .Item(0).SyntaxPosition = CommandSyntaxChildLevelTab._6_LevelsTab_
            .Item(0).Index = 0
            ' Each of the five argument lists is built here, so all of them exist once this
            ' function returns.
            .Item(0).SubCommandsCollection = InitializeNetshRoutingIPRIPAddAcceptFilterData()

            '2
            .Item(1).DisplayName = "Announce filter"
            .Item(1).FullName = "filter for routes announced on an interface"
            .Item(1).Switch = "announcefilter"
            .Item(1).SyntaxPosition = CommandSyntaxChildLevelTab._6_LevelsTab_
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = InitializeNetshRoutingIPRIPAddAnnounceFilterData()

            '3
            .Item(2).DisplayName = "Interface"
            .Item(2).FullName = "Add RIP to a specified interface"
            .Item(2).Switch = "interface"
            .Item(2).SyntaxPosition = CommandSyntaxChildLevelTab._6_LevelsTab_
            .Item(2).Index = 2
            ' The largest argument list, fifteen items, is built here.
            .Item(2).SubCommandsCollection = InitializeNetshRoutingIPRIPAddInterfaceData()

            '4
            .Item(3).DisplayName = "Neighbor"
            .Item(3).FullName = "RIP neighbor"
            .Item(3).Switch = "neighbor"
            .Item(3).SyntaxPosition = CommandSyntaxChildLevelTab._6_LevelsTab_
            .Item(3).Index = 3
            .Item(3).SubCommandsCollection = InitializeNetshRoutingIPRIPAddNeighborData()

            '5
            .Item(4).DisplayName = "Peer filter"
            .Item(4).FullName = "filter for an accepted peer server"
            .Item(4).Switch = "peerfilter"
            .Item(4).SyntaxPosition = CommandSyntaxChildLevelTab._6_LevelsTab_
            .Item(4).Index = 4
            .Item(4).SubCommandsCollection = InitializeNetshRoutingIPRIPAddPeerFilterData()

            '6
            .Item(5).DisplayName = "Help"
            ' The menu level uses ? for help, whereas the argument lists use /?.
            .Item(5).Switch = "?"
            .Item(5).SyntaxPosition = CommandSyntaxChildLevelTab._6_LevelsTab_
            .Item(5).Index = 5
            'Execute this command if double-clicked
            .Item(5).ExecuteOnDBLClick = True

        End With
        ' Assigning to the function name sets the return value.
        InitializeNetshRoutingIPRIPAddData = aNetshRoutingIPRIPAddItemCollection
    End Function
    '-----------------------------------------------------------------------
End Module
