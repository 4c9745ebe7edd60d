''' <summary>
''' Builds the parameter rows of the list labelled Netsh IPSecurity Dynamic Add Rule in the shared
''' NetCommandsVirtualListviewTrEE_, at the collection reached from parentIndeX_ through slots 9, 1,
''' 0 and 2. That puts it beside the main mode and quick mode policy lists at slots 0 and 1. The
''' function sizes the collection, then fills slots 0 to 17 in order, building each row in a local
''' and storing it into the slot equal to its Index. Every text row is auto-quoted, and every
''' parameter row is joined onto the text before it. QM policy is the one row linked to others,
''' through the two action combos, and Help closes the list.
''' </summary>
Module IPSecurity_Dynamic_Add_Rule
    ''' <summary>
    ''' Fills the seventeen rule parameters plus Help, at the path ending Item(0).Item(2). The
    ''' function returns Nothing and works by writing into the tree. SyntaxPosition rises by one per
    ''' slot, with slot n at position n + 7. For example, slot 9 (inbound action) is at 16 and Help
    ''' in slot 17 is at 24. Keep that pattern when inserting a parameter.
    ''' </summary>
    Function InitializeNetshIPSecurityDynamicAddRuleData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' Count 18 must match the array's upper bound of 17 on the next line. Each Index must
        ' equal its slot, 0 through 17.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Count = 18
        ' A new array replaces whatever the collection held, so a repeated call rebuilds all
        ' eighteen rows rather than adding to them. parentIndeX_ must name an existing entry of
        ' the tree whose slots 9, 1 and 0 already hold collections, because each statement below
        ' walks that whole path again.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item = New MyCommandItem(17) {}
        ' These two flags have the same values in the two policy lists and in the IIS virtual
        ' directory lists.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.IsEndOfBranch = True
        ' -1 is below the lowest slot, 0, so no row starts out selected.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ' ParentName labels the collection itself. The two sibling policy lists use the same
        ' words, with their own command name at the end.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.ParentName = "Netsh IPSecurity Dynamic Add Rule"

        Dim item0 As New MyCommandItem
        With item0
            .Index = 0
            .DisplayName = "Source Address"
            ' The switch text carries its own equals sign, as every parameter switch in this list
            ' does. Help's switch is the only one without it.
            .Switch = "srcaddr="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            ' Only source address, destination address and MM policy are marked required. The
            ' remaining parameters, including QM policy, are optional.
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With
        ' Index 0 and slot 0 agree, as every row below must.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0) = item0

        Dim item1 As New MyCommandItem
        With item1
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
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1) = item1

        Dim item2 As New MyCommandItem
        With item2
            .Index = 2
            ' MM policy takes a policy name as free text. This list offers no choices drawn from
            ' the main mode policies built in the sibling list.
            .DisplayName = "MM Policy"
            .Switch = "mmpolicy="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' MM policy at 9 is the last of the three required rows. From QM policy at 10 onward,
            ' every row may be left empty.
            .SyntaxPosition = 9
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2) = item2

        Dim item3 As New MyCommandItem
        With item3
            .Index = 3
            .DisplayName = "QM Policy"
            .Switch = "qmpolicy="
            ' Two comma-separated conditions, one for each action switch. Each names the switch
            ' text of item9 or item10 joined to its "negotiate" choice. Renaming either switch or
            ' that choice's switch text breaks the link, so QM policy then stops following the
            ' actions.
            .DependencyPolicies = "actioninbound=negotiate^13~0,actionoutbound=negotiate^13~0"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 10
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3) = item3

        Dim item4 As New MyCommandItem
        With item4
            .Index = 4
            .DisplayName = "Protocol"
            .Switch = "protocol="
            ' Protocol is the only combo in this list with AutoQuote set. Mirrored, Connection
            ' Type, the two actions and Kerberos all leave it off.
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            ' Upper bound 4 gives five protocols. These switches are uppercase, unlike the
            ' lowercase switches of the other combos in this list.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(4) {}
            ' Count 5 must match upper bound 4. Entry 0, Any, is listed first, and no
            ' DefaultItemIndex is set for this row.
            .ComboBoxItems.Count = 5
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

            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 11
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4) = item4

        Dim item5 As New MyCommandItem
        With item5
            .Index = 5
            .DisplayName = "Source Port"
            .Switch = "srcport="
            ' Ports are free text, with no range or numeric check set in this list. Source and
            ' destination port sit at 12 and 13, right after Protocol at 11.
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 12
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5) = item5

        Dim item6 As New MyCommandItem
        With item6
            .Index = 6
            .DisplayName = "Destination Port"
            .Switch = "dstport="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 13
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6) = item6

        Dim item7 As New MyCommandItem
        With item7
            .Index = 7
            .DisplayName = "Mirrored"
            .Switch = "mirrored="
            .InputControlType = InputControlTypeEnum.ComboBox

            ' Mirrored builds its own two-entry list rather than using yesNoCombO_. It puts No
            ' first, with lowercase switches.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            ' Count 2 matches upper bound 1, and no DefaultItemIndex is set for this row.
            .ComboBoxItems.Count = 2
            .ComboBoxItems.Item(0).DisplayName = "No"
            .ComboBoxItems.Item(0).Switch = "no"
            .ComboBoxItems.Item(1).DisplayName = "Yes"
            .ComboBoxItems.Item(1).Switch = "yes"
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 14
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7) = item7

        Dim item8 As New MyCommandItem
        With item8
            .Index = 8
            .DisplayName = "Connection Type"
            .Switch = "conntype="
            .InputControlType = InputControlTypeEnum.ComboBox

            ' Upper bound 2 gives the three connection types that Count declares.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
            ' Count 3 must match upper bound 2. Each entry's Switch is the lowercase form of its
            ' display name.
            .ComboBoxItems.Count = 3
            .ComboBoxItems.Item(0).DisplayName = "LAN"
            .ComboBoxItems.Item(0).Switch = "lan"

            .ComboBoxItems.Item(1).DisplayName = "DialUp"
            .ComboBoxItems.Item(1).Switch = "dialup"

            ' All is the last entry, at index 2.
            .ComboBoxItems.Item(2).DisplayName = "All"
            .ComboBoxItems.Item(2).Switch = "all"
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Connection type sits at 15, which is its slot 8 plus seven.
            .SyntaxPosition = 15
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8) = item8

        Dim item9 As New MyCommandItem
        With item9
            .Index = 9
            .DisplayName = "Action In bound"
            .Switch = "actioninbound="
            .InputControlType = InputControlTypeEnum.ComboBox

            ' Keep these three choices in step with the outbound list. The QM policy dependency
            ' reads the "negotiate" switch from both lists.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
            ' Count 3 must match upper bound 2. Negotiate is entry 2, the last of the three, in
            ' both action lists.
            .ComboBoxItems.Count = 3
            .ComboBoxItems.Item(0).DisplayName = "Permit"
            .ComboBoxItems.Item(0).Switch = "permit"

            .ComboBoxItems.Item(1).DisplayName = "Block"
            .ComboBoxItems.Item(1).Switch = "block"

            .ComboBoxItems.Item(2).DisplayName = "Negotiate"
            .ComboBoxItems.Item(2).Switch = "negotiate"
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 16
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(9) = item9

        Dim item10 As New MyCommandItem
        With item10
            .Index = 10
            .DisplayName = "Action Out bound"
            .Switch = "actionoutbound="
            .InputControlType = InputControlTypeEnum.ComboBox

            ' Same entries as the inbound list. The QM policy dependency relies on "negotiate"
            ' here too.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
            ' Count 3 must match upper bound 2, as in the inbound list.
            .ComboBoxItems.Count = 3
            .ComboBoxItems.Item(0).DisplayName = "Permit"
            .ComboBoxItems.Item(0).Switch = "permit"

            .ComboBoxItems.Item(1).DisplayName = "Block"
            .ComboBoxItems.Item(1).Switch = "block"

            .ComboBoxItems.Item(2).DisplayName = "Negotiate"
            .ComboBoxItems.Item(2).Switch = "negotiate"
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Outbound follows inbound directly, at 17 against 16, so the two action combos stay
            ' adjacent.
            .SyntaxPosition = 17
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(10) = item10

        Dim item11 As New MyCommandItem
        With item11
            .Index = 11
            .DisplayName = "Source Mask"
            ' The source and destination masks come after the actions, at 18 and 19, rather than
            ' next to the addresses at 7 and 8, because positions follow slot order.
            .Switch = "srcmask="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 18
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(11) = item11

        Dim item12 As New MyCommandItem
        With item12
            .Index = 12
            .DisplayName = "Destination Mask"
            .Switch = "dstmask="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 19
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(12) = item12

        Dim item13 As New MyCommandItem
        With item13
            .Index = 13
            .DisplayName = "Tunnel Destination Address"
            ' Only the tunnel's destination address has a row; this list has no tunnel source row.
            .Switch = "tunneldstaddress="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 20
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(13) = item13

        Dim item14 As New MyCommandItem
        With item14
            .Index = 14
            .DisplayName = "Provide Kerberos Authentication"
            .Switch = "kerberos="
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Kerberos shares yesNoCombO_ but sets no DefaultValue, unlike the Yes/No parameters
            ' in the policy lists.
            .ComboBoxItems = yesNoCombO_
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Kerberos sits at 21. It and Mirrored are the only Yes/No rows here, and only
            ' Kerberos takes yesNoCombO_.
            .SyntaxPosition = 21
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(14) = item14

        Dim item15 As New MyCommandItem
        With item15
            .Index = 15
            .DisplayName = "Provide Authentication Using Preshared Key"
            .Switch = "psk="
            ' A free-text box here, although the main mode policy list offers psk= as a Yes/No
            ' choice.
            .InputControlType = InputControlTypeEnum.TextBox
            ' Marked AutoQuote like the other text rows. It sits at 22, between Kerberos at 21 and
            ' root certificate at 23.
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 22
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(15) = item15

        Dim item16 As New MyCommandItem
        With item16
            .Index = 16
            .DisplayName = "Provide Authentication Using Root Certificate"
            ' The switch is rootca= here, while the main mode policy list uses rootcacertificate=
            ' for its certificate row, so neither list's switch should be copied into the other.
            .Switch = "rootca="
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 23
        End With
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(16) = item16

        Dim item17 As New MyCommandItem
        With item17
            .Index = 17
            .DisplayName = "Help"
            ' The Help switch here is a bare ?, while the IIS virtual directory lists use /?. Help
            ' sets no InputControlType and no ConcatenateTextValueToPrevText, unlike every
            ' parameter row.
            .Switch = "?"
            ' ExecuteOnDBLClick is set on this row only, in this list.
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            ' Help stays in the last slot at position 24, one past the last parameter at 23.
            .IsHelpItem = True
            .SyntaxPosition = 24
        End With
        ' Slot 17 is Count minus one, so this store fills the array. Adding a parameter means
        ' raising both Count and the array bound, and moving Help to the new last slot with its
        ' position one higher.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SubCommandsCollection.Item(2).SubCommandsCollection.Item(17) = item17
    End Function
End Module
