''' <summary>
''' Builds the ARP Delete leaf: a required Internet Address, an optional Interface Address and a
''' Help switch. These go at syntax positions 3, 4 and 5, following the -d switch, which the ARP
''' menu places at position 2.
''' </summary>
Module ARP_Delete

    Function InitializeARPDeleteData() As MyCommandItemCollection


        Dim ARPDeleteSubCommands As MyCommandItemCollection

        With ARPDeleteSubCommands

            ' Count is 3 and the upper bound is 2, giving slots 0 to 2, one for each field
            ' assigned below. Change both together.
            .Count = 3
            ReDim .Item(2)

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "ARP"

            Dim inetAddress As New MyCommandItem
            With inetAddress
                .Index = 0
                .DisplayName = "Internet Address"
                .InputControlType = InputControlTypeEnum.TextBox
                ' Only this field is required. The interface address below leaves IsRequired
                ' unset.
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 3       ' Syntax: APR [...] -d inet_addr ...
            End With
            ' The item is stored by its full name rather than through the With shorthand. Its
            ' Index, 0, matches the slot it is stored in.
            ARPDeleteSubCommands.Item(0) = inetAddress


            Dim interfaceAddress As New MyCommandItem
            With interfaceAddress
                .Index = 1
                .DisplayName = "Interface Address"
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Position 4 puts the interface address right after the internet address in the
                ' assembled command.
                .SyntaxPosition = 4       ' Syntax: APR [...] -d inet_addr ...
            End With
            ARPDeleteSubCommands.Item(1) = interfaceAddress

            ' Help command item
            '
            Dim cmdHelp As New MyCommandItem
            cmdHelp.Index = 2
            cmdHelp.DisplayName = "Help"
            ' ARP Help uses "-?". The Browstat builders use "/help" for the same role.
            cmdHelp.Switch = "-?"
            cmdHelp.ExecuteOnDBLClick = True
            cmdHelp.PermanentBgColor = globalHelpItemBackgroundColoR_
            cmdHelp.IsHelpItem = True
            ' Position 5 makes Help the last field after the two addresses.
            cmdHelp.SyntaxPosition = 5      ' # syntax position indicator
            ARPDeleteSubCommands.Item(2) = cmdHelp


        End With
        ' The collection is returned only after all three slots are filled.
        InitializeARPDeleteData = ARPDeleteSubCommands

    End Function
End Module
