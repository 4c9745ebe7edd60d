''' <summary>
''' Builds the fixed option list for the netstat command as a MyCommandItemCollection of 13 entries:
''' one per switch, a refresh-interval text box and a help entry. Each entry is created as a local
''' object, filled inside a With block, and then stored in the array slot whose number matches its
''' Index. Checkbox entries carry a single switch. The protocol entry carries a combo-box list of
''' eight protocol tokens, and the interval entry has no switch at all. Every entry except help uses
''' the group background colour global, and help takes the help colour.
''' </summary>
Module NetStatistics
    ''' <summary>
    ''' The collection is filled through the function's implicit return variable, which VB returns
    ''' at End Function, so no Return statement is needed.
    ''' </summary>
    Function InitializeNetStatsData() As MyCommandItemCollection
        ' Count must agree with the array below: ReDim with upper bound 12 gives slots 0 through
        ' 12, which is 13 entries, so adding an entry means raising both numbers.
        InitializeNetStatsData.Count = 13
        ReDim InitializeNetStatsData.Item(12)
        ' This flag is False here, where both WLAN collections set it True, and the list is marked
        ' as end of branch; none of its entries is given a SubCommandsCollection.
        InitializeNetStatsData.ExtractDataOfSelectedItemOnly = False
        InitializeNetStatsData.IsEndOfBranch = True
        ' -1 lies outside the valid slots 0 through 12, so no entry starts out selected.
        InitializeNetStatsData.CurrentlySelectedItemIndex = -1
        InitializeNetStatsData.ParentName = "Netstat"

        ' Each entry's Index equals the array slot it is stored in, and its SyntaxPosition is
        ' Index plus 2, so positions run from 2 here up to 14 for the help entry.
        Dim item0 As New MyCommandItem
        With item0
            .Index = 0
            .DisplayName = "Show All"
            .Switch = "-a"
            ' A CheckBox entry holds only a switch with no value, unlike the combo-box entry in
            ' slot 6 and the text-box entry in slot 11.
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 2
        End With

        ' Storing the filled object in its slot is what places it in the collection; the local
        ' variable is not used after this.
        InitializeNetStatsData.Item(0) = item0

        Dim item1 As New MyCommandItem
        With item1
            .Index = 1
            .DisplayName = "Show Executables"
            .Switch = "-b"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 3
        End With

        InitializeNetStatsData.Item(1) = item1

        Dim item2 As New MyCommandItem
        With item2
            .Index = 2
            .DisplayName = "Show Ethernet Statistics"
            .Switch = "-e"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 4
        End With

        InitializeNetStatsData.Item(2) = item2

        Dim item3 As New MyCommandItem
        With item3
            .Index = 3
            .DisplayName = "Display Fully Qualified Domain Names (FQDN)"
            .Switch = "-f"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 5
        End With

        InitializeNetStatsData.Item(3) = item3

        Dim item4 As New MyCommandItem
        With item4
            .Index = 4
            .DisplayName = "Show Addresses & Ports"
            .Switch = "-n"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 6
        End With

        InitializeNetStatsData.Item(4) = item4

        Dim item5 As New MyCommandItem
        With item4
            .Index = 5
            .DisplayName = "Show Owning Process ID"
            .Switch = "-o"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With

        InitializeNetStatsData.Item(5) = item4

        Dim item6 As New MyCommandItem
        With item6
            .Index = 6
            .DisplayName = "Show Protocol Connections"
            .Switch = "-p"
            .InputControlType = InputControlTypeEnum.ComboBox
            ' The array is declared with upper bound 7, which gives eight elements, and Count is
            ' set to that same eight; adding a protocol means raising both numbers.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(7) {}
            .ComboBoxItems.Count = 8
            ' Each protocol pairs a display name with the lowercase token used as the switch
            ' value, for example TCPv6 with tcpv6.
            .ComboBoxItems.Item(0).DisplayName = "ICMP"
            .ComboBoxItems.Item(0).Switch = "icmp"
            .ComboBoxItems.Item(1).DisplayName = "ICMPv6"
            .ComboBoxItems.Item(1).Switch = "icmpv6"
            .ComboBoxItems.Item(2).DisplayName = "IP"
            .ComboBoxItems.Item(2).Switch = "ip"
            .ComboBoxItems.Item(3).DisplayName = "IPv6"
            .ComboBoxItems.Item(3).Switch = "ipv6"
            .ComboBoxItems.Item(4).DisplayName = "TCP"
            .ComboBoxItems.Item(4).Switch = "tcp"
            .ComboBoxItems.Item(5).DisplayName = "TCPv6"
            .ComboBoxItems.Item(5).Switch = "tcpv6"
            .ComboBoxItems.Item(6).DisplayName = "UDP"
            .ComboBoxItems.Item(6).Switch = "udp"
            .ComboBoxItems.Item(7).DisplayName = "UDPv6"
            .ComboBoxItems.Item(7).Switch = "udpv6"
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With

        InitializeNetStatsData.Item(6) = item6

        Dim item7 As New MyCommandItem
        With item7
            .Index = 7
            .DisplayName = "Show Routing Table"
            .Switch = "-r"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9
        End With

        InitializeNetStatsData.Item(7) = item7

        Dim item8 As New MyCommandItem
        With item8
            .Index = 8
            .DisplayName = "Show PerProtocol Stats"
            .Switch = "-s"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 10
        End With

        InitializeNetStatsData.Item(8) = item8

        Dim item9 As New MyCommandItem
        With item9
            .Index = 9
            .DisplayName = "Display NetworkDirect connections, listners, and shared endpoints"
            .Switch = "-x"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 11
        End With

        InitializeNetStatsData.Item(9) = item9

        Dim item10 As New MyCommandItem
        With item10
            .Index = 10
            .DisplayName = "Display the current connection offload state"
            .Switch = "-t"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 12
        End With

        InitializeNetStatsData.Item(10) = item10

        Dim item11 As New MyCommandItem
        With item11
            .Index = 11
            .DisplayName = "Refresh Interval"
            ' No Switch is set, so this entry carries only the typed interval value; it is the
            ' only text-box entry in the list.
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 13
        End With

        InitializeNetStatsData.Item(11) = item11

        Dim item12 As New MyCommandItem
        With item12
            .Index = 12
            ' The help entry is the odd one out: it uses the help colour, is flagged IsHelpItem,
            ' runs on double-click, and has no InputControlType assigned.
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 14
        End With

        InitializeNetStatsData.Item(12) = item12

    End Function

End Module
