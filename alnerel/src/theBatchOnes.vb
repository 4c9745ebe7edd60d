''' <summary>
''' Builds the option menus for several networking command-line tools, one collection per tool or
''' subcommand, each item holding a label, switch text, input control kind, background color and
''' syntax position. Fixed-size builders set Count first, allocate once with ReDim and fill slots by
''' literal index. Growing builders start an index at -1, ReDim Preserve one slot per appended item
''' and set Count last. Either way each item's Index equals its slot and Count equals the array
''' length. The IPXRoute builder calls the board, rip out and servers builders and stores their
''' results as children of its own items.
''' </summary>
Module IPConfig

    ''' <summary>
    ''' Returns the ipconfig option list as a fixed 15-item collection. Count is set before the
    ''' ReDim, so the upper bound is Count - 1 = 14, and each With block below fills one slot by
    ''' literal index.
    ''' </summary>
    Public Function InitializeIPConfigData() As MyCommandItemCollection
        InitializeIPConfigData.Count = 15
        ' ReDim without Preserve allocates fresh slots, so any field a block below does not assign
        ' keeps whatever a fresh slot starts with.
        ReDim InitializeIPConfigData.Item(InitializeIPConfigData.Count - 1)
        With InitializeIPConfigData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 lies outside the valid range 0 to 14, so no slot is marked as selected when the
            ' list is first built.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "IPConfig"
            ' SyntaxPosition runs from 2 for this slot up to 16 for Help, one step per slot, so
            ' positions keep the same order as the array.
            With .Item(0)
                .Index = 0
                .DisplayName = "All compartments"
                .Switch = "/allcompartments"
                ' This is the only switch item here flagged both ExemptFromExclusiveToAll and
                ' ExclusiveToAll. The only other item with the exemption is the class ID value at
                ' slot 13.
                .ExemptFromExclusiveToAll = True
                .InputControlType = InputControlTypeEnum.CheckBox
                .ExclusiveToAll = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 2
            End With
            With .Item(1)
                .Index = 1
                .DisplayName = "Display full configuration (all)"
                .Switch = "/all"
                .InputControlType = InputControlTypeEnum.CheckBox
                .ExclusiveToAll = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 3
            End With
            With .Item(2)
                .Index = 2
                .DisplayName = "Renew IPv4 address for an adapter"
                .Switch = "/renew"
                ' Slots 2 to 5 pair a checkbox with a text field, take adapter names from the
                ' NicName browse dialog and set AutoQuote on the entered text.
                .InputControlType = InputControlTypeEnum.TextAndCheckBox
                .AutoQuote = True
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .ExclusiveToAll = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 4
            End With
            With .Item(3)
                .Index = 3
                .DisplayName = "Renew IPv6 address for an adapter"
                .Switch = "/renew6"
                .InputControlType = InputControlTypeEnum.TextAndCheckBox
                .AutoQuote = True
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .ExclusiveToAll = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 5
            End With
            With .Item(4)
                .Index = 4
                .DisplayName = "Release IPv4 address for an adapter"
                .Switch = "/release"
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .InputControlType = InputControlTypeEnum.TextAndCheckBox
                .AutoQuote = True
                .ExclusiveToAll = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 6
            End With
            With .Item(5)
                .Index = 5
                .DisplayName = "Release IPv6 address for an adapter"
                .Switch = "/release6"
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .InputControlType = InputControlTypeEnum.TextAndCheckBox
                .AutoQuote = True
                .ExclusiveToAll = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
            With .Item(6)
                .Index = 6
                .DisplayName = "Purge DNS resolver cache"
                .Switch = "/flushdns"
                ' Slots 6 to 8 are plain checkboxes with no value and no browse dialog, like slots
                ' 0 and 1.
                .InputControlType = InputControlTypeEnum.CheckBox
                .ExclusiveToAll = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8
            End With
            With .Item(7)
                .Index = 7
                .DisplayName = "Display the contents of the DNS resolver cache"
                .Switch = "/displaydns"
                .InputControlType = InputControlTypeEnum.CheckBox
                .ExclusiveToAll = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 9
            End With
            With .Item(8)
                .Index = 8
                .DisplayName = "Refresh all DHCP leases and re-register DNS names"
                .Switch = "/registerdns"
                .InputControlType = InputControlTypeEnum.CheckBox
                .ExclusiveToAll = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 10
            End With
            With .Item(9)
                .Index = 9
                .DisplayName = "Show IPv4 DHCP class IDs allowed for an adapter"
                .Switch = "/showclassid"
                ' Slots 9 to 12 use a text box only, without the checkbox of slots 2 to 5, but
                ' keep the same NicName browse and AutoQuote settings.
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .AutoQuote = True
                .ExclusiveToAll = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 11
            End With
            With .Item(10)
                .Index = 10
                .DisplayName = "Show IPv6 DHCP Class IDs allowed for an adapter"
                .Switch = "/showclassid6"
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .AutoQuote = True
                .ExclusiveToAll = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 12
            End With
            With .Item(11)
                .Index = 11
                .DisplayName = "Set IPv4 DHCP class ID for an adapter"
                .Switch = "/setclassid"
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .AutoQuote = True
                .ExclusiveToAll = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 13
            End With
            With .Item(12)
                .Index = 12
                .DisplayName = "Set IPv6 DHCP class ID for an adapter"
                .Switch = "/setclassid6"
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .AutoQuote = True
                .ExclusiveToAll = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 14
            End With
            With .Item(13)
                .Index = 13
                ' This slot is given no Switch, so it carries only a typed value. It sits at
                ' position 15, directly after the /setclassid6 slot at 14.
                .DisplayName = "IPv6 DHCP class ID"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ExemptFromExclusiveToAll = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 15
            End With
            With .Item(14)
                .Index = 14
                .DisplayName = "Help"
                .Switch = "/?"
                ' Help sets no InputControlType. It is marked to run on double click, takes the
                ' help background color and is the only slot in this list flagged IsHelpItem.
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 16
            End With
        End With
    End Function

End Module

Module IPXRoute_Board

    ''' <summary>
    ''' Returns the options for the IPXRoute board subcommand, built by appending. Each step gets an
    ''' item from InitializeMyCommandItem, advances currentIdx and SynPos together, fills the item,
    ''' grows the array by one and stores it. With six items currentIdx ends at 5 and SynPos runs
    ''' from 3 to 8.
    ''' </summary>
    Public Function InitializeIPXRouteBoardData() As MyCommandItemCollection
        Dim cmditem As MyCommandItem
        With InitializeIPXRouteBoardData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            cmditem = New MyCommandItem
            ' currentIdx starts at -1 so the first increment yields slot 0. SynPos starts at 2 and
            ' is increased before each use, so the first item here gets position 3 rather than 2.
            Dim currentIdx As Integer = -1
            Dim SynPos As Integer = 2
            ' The item is filled in a separate variable and only then assigned into the array,
            ' after the ReDim Preserve has created its slot.
            cmditem = InitializeMyCommandItem()
            currentIdx += 1
            SynPos += 1
            With cmditem
                .Index = currentIdx
                .DisplayName = "Board Number"
                ' The required board number is the only item here with both concatenation flags
                ' set, so both its '=' switch and its typed value are flagged to join the previous
                ' text.
                .Switch = "="
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .ConcatenateSwitchToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = SynPos
            End With
            ' ReDim Preserve keeps the items already stored while adding one slot. Without
            ' Preserve, every earlier item would be lost on each append.
            ReDim Preserve .Item(currentIdx)
            .Item(currentIdx) = cmditem

            cmditem = InitializeMyCommandItem()
            currentIdx += 1
            SynPos += 1
            With cmditem
                .Index = currentIdx
                .DisplayName = "Clear The Source Routing Table "
                .Switch = "clear"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = SynPos
            End With
            ReDim Preserve .Item(currentIdx)
            .Item(currentIdx) = cmditem

            cmditem = InitializeMyCommandItem()
            currentIdx += 1
            SynPos += 1
            With cmditem
                .Index = currentIdx
                .DisplayName = "Send Packets Transmitted To Unique MAC Address Not In Source Routing Table To ALL ROUTES Broadcast"
                .Switch = "def"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = SynPos
            End With
            ReDim Preserve .Item(currentIdx)
            .Item(currentIdx) = cmditem

            cmditem = InitializeMyCommandItem()
            currentIdx += 1
            SynPos += 1
            With cmditem
                .Index = currentIdx
                .DisplayName = "Send Broadcast Packets To The ALL ROUTES Broadcast"
                .Switch = "gbr"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = SynPos
            End With
            ReDim Preserve .Item(currentIdx)
            .Item(currentIdx) = cmditem

            cmditem = InitializeMyCommandItem()
            currentIdx += 1
            SynPos += 1
            With cmditem
                .Index = currentIdx
                .DisplayName = "Send Multicast Packets To ALL ROUTES Broadcast"
                .Switch = "mbr"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = SynPos
            End With
            ReDim Preserve .Item(currentIdx)
            .Item(currentIdx) = cmditem

            cmditem = InitializeMyCommandItem()
            currentIdx += 1
            SynPos += 1
            With cmditem
                .Index = currentIdx
                .DisplayName = "Remove MAC Address From Source Routing Table."
                ' Here the switch text itself ends in '=' and only the text value is flagged to
                ' concatenate, unlike the board number, which also flags its switch.
                .Switch = "remove="
                .InputControlType = InputControlTypeEnum.TextBox
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = SynPos
            End With
            ReDim Preserve .Item(currentIdx)
            .Item(currentIdx) = cmditem
            ' Count is set only after the last append, from the final index: 5 + 1 = 6, matching
            ' the array length.
            .Count = currentIdx + 1
        End With
    End Function

End Module

Module IPXRoute_RipOut

    ''' <summary>
    ''' Returns the rip out subcommand's single required item, Network, which has no Switch. The
    ''' append pattern leaves currentIdx at 0 and SynPos at 3, so Count is 1.
    ''' </summary>
    Public Function InitializeIPXRouteRipOutData() As MyCommandItemCollection
        Dim cmditem As MyCommandItem
        With InitializeIPXRouteRipOutData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            cmditem = New MyCommandItem
            Dim currentIdx As Integer = -1
            Dim SynPos As Integer = 2
            cmditem = InitializeMyCommandItem()
            currentIdx += 1
            SynPos += 1
            With cmditem
                .Index = currentIdx
                .DisplayName = "Network"
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = SynPos
            End With
            ReDim Preserve .Item(currentIdx)
            .Item(currentIdx) = cmditem

            .Count = currentIdx + 1
        End With
    End Function

End Module

Module IPXRoute_Servers

    ''' <summary>
    ''' Returns the servers subcommand's one optional item, a '/type=' switch whose typed value is
    ''' flagged to concatenate onto the previous text. Count ends at 1 and the item's position is 3.
    ''' </summary>
    Public Function InitializeIPXRouteServersData() As MyCommandItemCollection
        Dim cmditem As MyCommandItem
        With InitializeIPXRouteServersData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            cmditem = New MyCommandItem
            Dim currentIdx As Integer = -1
            Dim SynPos As Integer = 2
            cmditem = InitializeMyCommandItem()
            currentIdx += 1
            SynPos += 1
            With cmditem
                .Index = currentIdx
                .DisplayName = "Type"
                .Switch = "/type="
                .InputControlType = InputControlTypeEnum.TextBox
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = SynPos
            End With
            ReDim Preserve .Item(currentIdx)
            .Item(currentIdx) = cmditem

            .Count = currentIdx + 1
        End With
    End Function

End Module

Module IPXRoute

    ''' <summary>
    ''' Returns the top-level IPXRoute list of five verbs at indexes 0 to 4: Board, Config, Help,
    ''' Rip out and Servers. Unlike the leaf lists, it sets ExtractDataOfSelectedItemOnly to True
    ''' and does not set IsEndOfBranch. Fields are written straight into each slot after ReDim
    ''' Preserve rather than through a separate item variable.
    ''' </summary>
    Public Function InitializeIPXRouteData() As MyCommandItemCollection
        Dim currentIdx As Integer = -1
        ' Every verb uses the same synpos of 2, because it is never incremented here, whereas
        ' child lists start their items at 3.
        Dim synpos As Integer = 2

        With InitializeIPXRouteData
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            currentIdx += 1
            ReDim Preserve .Item(currentIdx)
            .Item(currentIdx).DisplayName = "Board"
            .Item(currentIdx).Description = "Specify the network adapter for which to query or set parameters"
            .Item(currentIdx).SyntaxPosition = synpos
            .Item(currentIdx).Switch = "board"
            .Item(currentIdx).Index = currentIdx
            ' Calling the board builder here builds the whole child list at the moment this slot
            ' is filled, so all children exist when this function returns.
            .Item(currentIdx).SubCommandsCollection = InitializeIPXRouteBoardData()
            currentIdx += 1
            ReDim Preserve .Item(currentIdx)
            .Item(currentIdx).DisplayName = "Config"
            .Item(currentIdx).Description = "Display information about all of the bindings for which IPX is configured"
            .Item(currentIdx).SyntaxPosition = synpos
            .Item(currentIdx).Switch = "config"
            .Item(currentIdx).Index = currentIdx
            ' Config has no SubCommandsCollection and is set to run on double click.
            .Item(currentIdx).ExecuteOnDBLClick = True

            currentIdx += 1
            ReDim Preserve .Item(currentIdx)
            .Item(currentIdx).DisplayName = "Help"
            .Item(currentIdx).SyntaxPosition = synpos
            .Item(currentIdx).Switch = "/?"
            .Item(currentIdx).Index = currentIdx
            .Item(currentIdx).ExecuteOnDBLClick = True

            currentIdx += 1
            ReDim Preserve .Item(currentIdx)
            .Item(currentIdx).DisplayName = "Rip out"
            .Item(currentIdx).Description = "Discover if Network is reachable by consulting the IPX stack's route table and sending out a rip request if necessary."
            .Item(currentIdx).SyntaxPosition = synpos
            .Item(currentIdx).Switch = "ripout"
            .Item(currentIdx).Index = currentIdx
            .Item(currentIdx).SubCommandsCollection = InitializeIPXRouteRipOutData()
            ' The increment for the next slot comes before the ReDim below, so the Servers block
            ' writes to index 4.
            currentIdx += 1

            ReDim Preserve .Item(currentIdx)
            .Item(currentIdx).DisplayName = "Servers"
            .Item(currentIdx).Description = "Display the Service Access Point (SAP) table for the specified server type"
            .Item(currentIdx).SyntaxPosition = synpos
            .Item(currentIdx).Switch = "servers"
            .Item(currentIdx).Index = currentIdx
            ' Servers is the only verb that both runs on double click and carries a child list,
            ' the optional /type= item.
            .Item(currentIdx).ExecuteOnDBLClick = True
            .Item(currentIdx).SubCommandsCollection = InitializeIPXRouteServersData()

            ' currentIdx ends at 4 here, giving Count = 5.
            .Count = currentIdx + 1
        End With

    End Function

End Module

Module MrInfo

    ''' <summary>
    ''' Returns the MrInfo options with the same append pattern: four switch items, then a required
    ''' destination value with no switch, then Help. That gives indexes 0 to 5, positions 3 to 8 and
    ''' Count 6.
    ''' </summary>
    Public Function InitializeMrInfoData() As MyCommandItemCollection
        Dim cmditem As MyCommandItem
        With InitializeMrInfoData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            cmditem = New MyCommandItem
            Dim currentIdx As Integer = -1
            Dim SynPos As Integer = 2
            cmditem = InitializeMyCommandItem()
            currentIdx += 1
            SynPos += 1
            With cmditem
                .Index = currentIdx
                .DisplayName = "Display IP Addresses In Numeric Format"
                .Switch = "-n"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = SynPos
            End With
            ReDim Preserve .Item(currentIdx)
            .Item(currentIdx) = cmditem

            cmditem = InitializeMyCommandItem()
            currentIdx += 1
            SynPos += 1
            With cmditem
                .Index = currentIdx
                .DisplayName = "Address Of Local Interface To Send Query Out"
                .Switch = "-i"
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = SynPos
            End With
            ReDim Preserve .Item(currentIdx)
            .Item(currentIdx) = cmditem

            cmditem = InitializeMyCommandItem()
            currentIdx += 1
            SynPos += 1
            With cmditem
                .Index = currentIdx
                .DisplayName = "Timeout For IGMP Queries (seconds)"
                .Switch = "-t"
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = SynPos
            End With
            ReDim Preserve .Item(currentIdx)
            .Item(currentIdx) = cmditem

            cmditem = InitializeMyCommandItem()
            currentIdx += 1
            SynPos += 1
            With cmditem
                .Index = currentIdx
                .DisplayName = "Number Of Extra Times To Send The SNMP Queries"
                .Switch = "-r"
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = SynPos
            End With
            ReDim Preserve .Item(currentIdx)
            .Item(currentIdx) = cmditem

            ' The destination is appended after all switch items, so its SyntaxPosition of 7 is
            ' larger than those of the switches.
            cmditem = InitializeMyCommandItem()
            currentIdx += 1
            SynPos += 1
            With cmditem
                .Index = currentIdx
                .DisplayName = "Address Or Name Of Destination"
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = SynPos
            End With
            ReDim Preserve .Item(currentIdx)
            .Item(currentIdx) = cmditem

            ' Help alone in this list is created with New MyCommandItem rather than through
            ' InitializeMyCommandItem.
            cmditem = New MyCommandItem
            currentIdx += 1
            SynPos += 1
            With cmditem
                .Index = currentIdx
                .DisplayName = "Help"
                .Switch = "-?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = SynPos
            End With
            ReDim Preserve .Item(currentIdx)
            .Item(currentIdx) = cmditem

            ' currentIdx is 5 after the Help append, so Count is 6.
            .Count = currentIdx + 1
        End With
    End Function

End Module

Module NBTStatistics

    ''' <summary>
    ''' Returns the nbtstat options as a fixed 11-item collection, filled slot by slot like the
    ''' ipconfig list. Count is set first, one ReDim allocates up to index 10, and literal indexes 0
    ''' to 10 get SyntaxPosition 2 to 12. No ExclusiveToAll flags are set here.
    ''' </summary>
    Public Function InitializeNBTStatisticsData() As MyCommandItemCollection
        InitializeNBTStatisticsData.Count = 11
        ReDim InitializeNBTStatisticsData.Item(InitializeNBTStatisticsData.Count - 1)
        With InitializeNBTStatisticsData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            ' ParentName is set on this collection and on the ipconfig one, but none of the
            ' appended lists here set it.
            .ParentName = "Nbtstat"
            With .Item(0)
                .Index = 0
                .DisplayName = "Remote Name"
                .Switch = "-a"
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 2
            End With
            With .Item(1)
                .Index = 1
                .DisplayName = "IP Address"
                ' Several switches differ only by letter case (-a and -A, -r and -R, -s and -S),
                ' so each Switch string's case must be kept exactly.
                .Switch = "-A"
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 3
            End With
            With .Item(2)
                .Index = 2
                .DisplayName = "Show Name Cache"
                .Switch = "-c"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 4
            End With
            With .Item(3)
                .Index = 3
                .DisplayName = "Show Local Name Table"
                .Switch = "-n"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 5
            End With
            With .Item(4)
                .Index = 4
                .DisplayName = "Show Resolved Names"
                .Switch = "-r"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 6
            End With
            With .Item(5)
                .Index = 5
                .DisplayName = "Reload"
                .Switch = "-R"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
            With .Item(6)
                .Index = 6
                .DisplayName = "Release Refresh"
                .Switch = "-RR"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8
            End With
            With .Item(7)
                .Index = 7
                .DisplayName = "(-s) Show Sessions By Name"
                .Switch = "-s"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 9
            End With
            With .Item(8)
                .Index = 8
                .DisplayName = "(-S) Show Sessions By IP"
                .Switch = "-S"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 10
            End With
            With .Item(9)
                .Index = 9
                ' Refresh Interval is given no Switch, so, like the class ID slot in the ipconfig
                ' list, it supplies only a typed value, placed just before Help.
                .DisplayName = "Refresh Interval"
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 11
            End With
            With .Item(10)
                .Index = 10
                .DisplayName = "Help"
                .Switch = "/?"
                ' Help follows the same pattern as in the ipconfig list: no input control, double
                ' click execution, help background color and IsHelpItem.
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 12
            End With
        End With
    End Function

End Module
