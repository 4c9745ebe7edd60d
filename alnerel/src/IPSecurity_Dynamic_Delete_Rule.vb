''' <summary>
''' Fills the argument level under the Rule entry of the Dynamic Delete menu, and is called by the
''' Delete initializer after that entry is set. It sizes an eleven-slot list, then fills ten rule
''' arguments and a closing Help item, each with a switch prefix ending in "=", an input control
''' type and a syntax position. Positions run 7 to 17 in the same order as indexes 0 to 10, so list
''' order and position order agree. The first seven arguments are marked required; the two masks and
''' the tunnel address are not.
''' </summary>
Module IPSecurity_Dynamic_Delete_Rule


    Public Function InitializeNetshIPSecurityDynamicDeleteRuleData(ByVal parentIndeX_ As Int32) As MyCommandItemCollection
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection
            ' Count and the ReDim bound move together: eleven items means an upper bound of 10,
            ' and changing one without the other puts Count out of step with the array.
            .Count = 11

            ReDim .Item(10)

            .ExtractDataOfSelectedItemOnly = False
            ' No child initializer is called for any item here, matching the end-of-branch flag.
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            .ParentName = "Netsh IPSecurity Dynamic Delete Rule"
        End With

        '
        'Source Address
        '
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(0)
            .Index = 0
            .DisplayName = "Source Address"
            .Switch = "srcaddr="
            .InputControlType = InputControlTypeEnum.TextBox
            ' AutoQuote is set on every text box in this level and on the Protocol combo box, but
            ' not on Mirrored or Connection Type.
            .AutoQuote = True
            .IsRequired = True
            ' ConcatenateTextValueToPrevText is set on all ten arguments; only the Help item
            ' leaves it unset.
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With

        '
        'Destination Address
        '
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(1)
            .Index = 1
            .DisplayName = "Destination Address"
            .Switch = "dstaddr="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 8
        End With

        '
        'Protocol
        '
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(2)
            .Index = 2
            .DisplayName = "Protocol"
            .Switch = "protocol="
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Each combo list is sized to one less than its Count: bound 4 for the five protocol
            ' choices here, 1 for Mirrored, 2 for Connection Type.
            ReDim .ComboBoxItems.Item(4)
            .ComboBoxItems.Count = 5
            ' DisplayName and Switch match for every protocol except Any, whose switch is the
            ' uppercase ANY.
            .ComboBoxItems.Item(0).DisplayName = "Any"
            .ComboBoxItems.Item(0).Switch = "ANY"

            .ComboBoxItems.Item(1).DisplayName = "ICMP"
            .ComboBoxItems.Item(1).Switch = "ICMP"

            .ComboBoxItems.Item(2).DisplayName = "TCP"
            .ComboBoxItems.Item(2).Switch = "TCP"

            .ComboBoxItems.Item(3).DisplayName = "UDP"
            .ComboBoxItems.Item(3).Switch = "UDP"

            .ComboBoxItems.Item(4).DisplayName = "RAW"
            .ComboBoxItems.Item(4).Switch = "RAW"
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 9
        End With

        '
        'Source Port
        '
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(3)
            .Index = 3
            .DisplayName = "Source Port"
            .Switch = "srcport="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 10
        End With

        '
        'Destination Port
        '
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(4)
            .Index = 4
            .DisplayName = "Destination Port"
            .Switch = "dstport="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 11
        End With

        '
        'Mirrored
        '
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(5)
            .Index = 5
            .DisplayName = "Mirrored"
            .Switch = "mirrored="
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Mirrored and Connection Type are required but not auto-quoted, and their switch
            ' values are plain lowercase words.
            .IsRequired = True
            ReDim .ComboBoxItems.Item(1)
            .ComboBoxItems.Count = 2
            .ComboBoxItems.Item(0).DisplayName = "No"
            .ComboBoxItems.Item(0).Switch = "no"
            .ComboBoxItems.Item(1).DisplayName = "Yes"
            .ComboBoxItems.Item(1).Switch = "yes"
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 12
        End With

        '
        'ConnType
        '
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(6)
            .Index = 6
            .DisplayName = "Connection Type"
            .Switch = "conntype="
            .InputControlType = InputControlTypeEnum.ComboBox
            .IsRequired = True
            ReDim .ComboBoxItems.Item(2)
            .ComboBoxItems.Count = 3
            .ComboBoxItems.Item(0).DisplayName = "All"
            .ComboBoxItems.Item(0).Switch = "all"

            .ComboBoxItems.Item(1).DisplayName = "DialUp"
            .ComboBoxItems.Item(1).Switch = "dialup"

            .ComboBoxItems.Item(2).DisplayName = "LAN"
            .ComboBoxItems.Item(2).Switch = "lan"
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 13
        End With

        '
        'SrcMask
        '
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(7)
            .Index = 7
            .DisplayName = "Source Mask"
            .Switch = "srcmask="
            ' From here on IsRequired is not set, so source mask, destination mask and tunnel
            ' destination address are the optional arguments of the rule.
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 14
        End With

        '
        'DstMask
        '
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(8)
            .Index = 8
            .DisplayName = "Destination Mask"
            .Switch = "dstmask="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 15
        End With

        '
        'TunnelDstAddress
        '
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(9)
            .Index = 9
            .DisplayName = "Tunnel Destination Address"
            ' Position 16 is the last argument slot; Help follows at 17.
            .Switch = "tunneldstaddress="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 16
        End With

        '
        'Help
        '
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(10)
            .Index = 10
            .DisplayName = "Help"
            .Switch = "?"
            ' Help is the only item at this level with ExecuteOnDBLClick, and it takes the help
            ' background color rather than the group 1 color used by the arguments.
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 17
        End With

    End Function

End Module
