''' <summary>
''' Builds the top-level ARP menu: three sub-commands, Add (-s), Delete (-d) and Show (-a). Each one
''' carries its own leaf collection, which is built right away by a separate initializer. All three
''' sit at syntax position 2, so their own fields begin at position 3.
''' </summary>
Module ARP

    Public Function InitializeARPData() As MyCommandItemCollection

        Dim ARPCommand As MyCommandItemCollection

        With ARPCommand

            ' The upper bound 2 gives slots 0 to 2, which matches Count = 3. If you add a
            ' sub-command, change both values.
            ReDim .Item(2)      '(<# of sub commands> - 1)
            .Count = 3
            ' The top level sets this True, while the Delete and Show leaf collections set it
            ' False.
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1      '# this indicates there is not yet a user selected item.
            .ParentName = "ARP"

            '# 0 -
            .Item(0).DisplayName = "Add"
            .Item(0).Description = "Add a host and associate an Internet address with the Physical address"
            .Item(0).SyntaxPosition = 2
            .Item(0).Switch = "-s"
            .Item(0).Index = 0      ' note: 0-based index
            ' The leaf collection is built during this call, so the whole ARP tree exists before
            ' the function returns.
            .Item(0).SubCommandsCollection = InitializeARPAddData()

            '# 1
            .Item(1).DisplayName = "Delete"
            .Item(1).Description = "Delete a host"
            .Item(1).Switch = "-d"
            .Item(1).SyntaxPosition = 2
            .Item(1).Index = 1 ' note: 0-based index
            .Item(1).SubCommandsCollection = InitializeARPDeleteData()

            '# 2
            .Item(2).DisplayName = "Show"
            .Item(2).Description = "Display current ARP entries"
            .Item(2).Switch = "-a"
            .Item(2).SyntaxPosition = 2
            .Item(2).Index = 2 ' note: 0-based index
            ' Only Show is marked to run on a double click.
            .Item(2).ExecuteOnDBLClick = True
            .Item(2).SubCommandsCollection = InitializeARPShowData()

        End With

        InitializeARPData = ARPCommand

    End Function
End Module
