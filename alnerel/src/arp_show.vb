Module ARP_Show

    '    The show parameter that is passed to the arp executable
    '   is a single character [a, A, n, N].

    '    Syntax:
    '        arp [-v] [-a [Internet Address]] [-n [Internet Address]]
    '    Parameters:
    '        -a - Displays current ARP entries by interrogating the current
    '        protocol data. If Internet address is specified, the IP and
    '        Physical addresses for only the specified computer are displayed.
    '        If more than one network Interface uses ARP, entries for each
    '        ARP table are displayed.

    '        Internet Address - Internet Address (IP address) of the
    '        specified device.

    '        -n - /Displays the Internet address as an IP address or
    '        a fully qualified Domain Name (FQDN), or as a Host Name
    '        when the Domain Name System (DNS) resolves the name.
    '        Specifying the FQDN might cause additional network traffic.
    '        A Host Name requires additional network traffic but only within the domain.
    '        if more than one network Interface uses ARP, entries for all ARP tables are displayed.

    '        -v - Displays arp executable version information at the start of output.
    '            This switch has no affect on the arp -s, and -d commands.

    '    Note:
    '        -n and -a are the same switch and can be used interchangeably.

    Function InitializeARPShowData() As MyCommandItemCollection

        ' Leaf list for the ARP Show sub-command. It follows the -a switch at position 2, and its
        ' items run from position 3 to 6.
        Dim ARPShowSubCommands As MyCommandItemCollection

        With ARPShowSubCommands

            ' Count 4 matches ReDim .Item(3), which gives slots 0 to 3. Change both together when
            ' adding an item.
            .Count = 4
            ReDim .Item(3)

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 means no item is picked yet, as in the top-level ARP list.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "ARP"


            ' No item in this list sets IsRequired, so a show command can be built with every
            ' field left empty.
            Dim intfAddress As New MyCommandItem
            With intfAddress
                .Index = 0
                .DisplayName = "Internet Address"
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 3
            End With
            ARPShowSubCommands.Item(0) = intfAddress


            Dim inetAddress As New MyCommandItem
            With inetAddress
                .Index = 1
                .DisplayName = "Interface Address"
                .Switch = "-N"              ' Default toggle switch
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 4
            End With
            ARPShowSubCommands.Item(1) = inetAddress

            ' Toggle switch verbose output
            Dim toggleVerbose As MyCommandItem = InitializeMyCommandItem()
            ' Index must match the slot the item is stored in, here 2.
            toggleVerbose.Index = 2
            toggleVerbose.DisplayName = "verbose mode"
            toggleVerbose.Switch = "-v"          ' Default toggle switch
            toggleVerbose.ExclusiveList = "/output-"
            toggleVerbose.InputControlType = InputControlTypeEnum.CheckBox
            toggleVerbose.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            toggleVerbose.SyntaxPosition = 5
            ARPShowSubCommands.Item(2) = toggleVerbose


            ' Help command item
            '
            Dim cmdHelp As New MyCommandItem
            ' Help takes the last index (3) and the last syntax position (6), so it follows every
            ' other part of the line.
            cmdHelp.Index = 3
            cmdHelp.DisplayName = "Help"
            cmdHelp.Switch = "-?"
            cmdHelp.ExecuteOnDBLClick = True
            cmdHelp.PermanentBgColor = globalHelpItemBackgroundColoR_
            cmdHelp.IsHelpItem = True
            cmdHelp.SyntaxPosition = 6      ' # syntax position indicator
            ARPShowSubCommands.Item(3) = cmdHelp

        End With

        InitializeARPShowData = ARPShowSubCommands

    End Function
End Module
