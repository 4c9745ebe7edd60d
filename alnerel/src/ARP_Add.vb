Module ARP_Add

    ' --------------------------------------------------------
    '  This function initializes the parameters for the 
    '   "ARP Add" commands.
    '
    '       ARP -s inet_addr eth_addr [if_addr]
    ' --------------------------------------------------------
    Function InitializeARPAddData() As MyCommandItemCollection

        ' Declared without New. The With block below can set members only if the collection type
        ' is a value type; a reference type would still be Nothing here.
        Dim ARPAddData As MyCommandItemCollection

        'Finish initializing the ARPAddData variable
        With ARPAddData
            ' Count is fixed at 4 before any item exists, and the next line sizes the array from
            ' it: New MyCommandItem(3) {} holds indexes 0 to 3. Adding an item means raising Count
            ' as well.
            .Count = 4
            .Item = New MyCommandItem(.Count - 1) {}
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "ARP"
        End With

        With ARPAddData
            ' SyntaxPosition runs 3, 4, 5 in the order of inet_addr, eth_addr and if_addr in the
            ' syntax above. Help follows at 6.
            With ARPAddData.Item(0)

                'Assign the "Index" Value
                .Index = 0

                'Assign the "DisplayName" Value
                .DisplayName = "Internet Address"

                'Assign the "InputControlType" Value
                .InputControlType = InputControlTypeEnum.TextBox

                'Assign the "IsRequired" Value
                .IsRequired = True

                'Assign the "PermanentBgColor" Value
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                'Assign the "SyntaxPosition" Value
                .SyntaxPosition = 3

            End With
        End With
        'End of Args(0)

        'Args(1)
        With ARPAddData
            With ARPAddData.Item(1)

                'Assign the "Index" Value
                .Index = 1

                'Assign the "DisplayName" Value
                .DisplayName = "Ethernet Address"

                'Assign the "InputControlType" Value
                .InputControlType = InputControlTypeEnum.TextBox

                'Assign the "IsRequired" Value
                .IsRequired = True

                'Assign the "PermanentBgColor" Value
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                'Assign the "SyntaxPosition" Value
                .SyntaxPosition = 4

            End With
        End With
        'End of Args(1)

        'Args(2)
        With ARPAddData
            ' IsRequired is left unset here, unlike items 0 and 1, matching the bracketed
            ' [if_addr] in the syntax.
            With ARPAddData.Item(2)

                'Assign the "Index" Value
                .Index = 2

                'Assign the "DisplayName" Value
                .DisplayName = "Interface Address"

                'Assign the "InputControlType" Value
                .InputControlType = InputControlTypeEnum.TextBox

                'Assign the "PermanentBgColor" Value
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_

                'Assign the "SyntaxPosition" Value
                .SyntaxPosition = 5

            End With
        End With
        'End of Args(2)

        'Args(3)
        With ARPAddData
            ' This command takes "-?" for help, while the Winpop commands use "/?".
            With ARPAddData.Item(3)

                'Assign the "Index" Value
                .Index = 3

                'Assign the "DisplayName" Value
                .DisplayName = "Help"

                'Assign the "Switch" Value
                .Switch = "-?"

                'Assign the "ExecuteOnDBLClick" Value
                .ExecuteOnDBLClick = True

                'Indicate that this is a help item
                .PermanentBgColor = globalHelpItemBackgroundColoR_

                'Assign the "IsHelpItem" value
                .IsHelpItem = True

                'Assign the "SyntaxPosition" Value
                .SyntaxPosition = 6

            End With
        End With
        'End of Args(3)

        'Finally, return "ARPAddData" to "InitializeARPList()
        Return ARPAddData


    End Function
    ' -------------------------------------------------------


End Module
