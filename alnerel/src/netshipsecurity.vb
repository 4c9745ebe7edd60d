''' <summary>
''' Describes, as data, the options a command-building UI offers for three netsh IPsec dynamic
''' commands: "show all", "set rule", and the "set" menu that leads to config, MM policy, QM policy,
''' rule and help. Each initializer sizes a MyCommandItemCollection, marks it as an option list or a
''' menu, and fills one record per entry with its switch text, input control, colours and syntax
''' position. The Show All initializer builds its list in the function's own return value. The "set"
''' menu and the rule list instead live inside the global NetCommandsVirtualListviewTrEE_. The "set"
''' initializer sizes its slots there before calling the rule initializer, which walks a fixed index
''' path back to the "Rule" slot and fills it in place.
''' </summary>
Module IPSecurity_Dynamic_Show_All

    ''' <summary>
    ''' Builds the leaf option list for "show all": one yes/no choice plus a help entry.
    ''' </summary>
    Public Function InitializeNetshIPSecurityDynamicShowAllData() As MyCommandItemCollection
        ' The With on the function's own name works on the implicit return variable, so every
        ' assignment below goes into the collection the caller receives.
        With InitializeNetshIPSecurityDynamicShowAllData
            ' Count and the array size must agree. Count = 2 gives a ReDim upper bound of 2 - 1 =
            ' 1, so slots 0 and 1 exist. Raising Count without adding a matching With block leaves
            ' a default-valued record in the list.
            .Count = 2
            ReDim .Item(.Count - 1)
            ' Option lists keep this False and set IsEndOfBranch True. The "set" menu further down
            ' sets it True and leaves IsEndOfBranch unset, which is how a menu differs from an
            ' option list here.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 lies outside the valid slot range 0..Count-1, so no entry starts out selected.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh IPSecurity Dynamic Show All"

            With .Item(0)
                .Index = 0
                .DisplayName = "Resolve DNS"
                .Switch = "resolvedns="
                .InputControlType = InputControlTypeEnum.ComboBox
                .AutoQuote = True
                ' Reuses the shared yes/no choice list. The rule options below instead ReDim and
                ' fill their own ComboBoxItems.
                .ComboBoxItems = yesNoCombO_
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' The option sits at position 7 and help at 9, leaving 8 unused in this list.
                .SyntaxPosition = 7
            End With

            With .Item(1)
                .Index = 1
                .DisplayName = "Help"
                .Switch = "?"
                ' Help sets no InputControlType. It is run by double-click, flagged as a help
                ' item, and given its own background colour to stand apart from option rows.
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 9
            End With

        End With
    End Function

End Module
Module IPSecurity_Dynamic_Set_Rule
    ''' <summary>
    ''' Fills the "set rule" option list directly inside the shared command tree rather than in the
    ''' return value, and the caller ignores the result. parentIndeX_ picks the top-level tree
    ''' entry, and the fixed path below must match where InitializeNetshIPSecurityDynamicSetData
    ''' puts its "Rule" record.
    ''' </summary>
    Public Function InitializeNetshIPSecurityDynamicSetRuleData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' Path trace: entry parentIndeX_, then sub-items 9, 1 and 3 lead to the collection the
        ' "set" initializer fills, and its slot 3 is the "Rule" record. The parent must already
        ' have sized those slots. Reordering the "set" menu means updating this chain, or the
        ' options end up under another subcommand.
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection.Item(3).SubCommandsCollection
            ' 18 records, slots 0..17, with help last.
            .Count = 18
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh IPSecurity Dynamic Set Rule"

            With .Item(0)
                .Index = 0
                .DisplayName = "Source Address"
                .Switch = "srcaddr="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                ' Seven options are marked required: source and destination address, protocol,
                ' source and destination port, mirrored, and connection type. All others are
                ' optional.
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Slot order and SyntaxPosition differ. Positions 7 through 24 are each used
                ' exactly once, but not in slot order: MM Policy is slot 2 with position 17, and
                ' Source Mask is slot 11 with position 14. Keep positions unique when inserting an
                ' option.
                .SyntaxPosition = 7
            End With

            With .Item(1)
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

            With .Item(2)
                .Index = 2
                .DisplayName = "MM Policy"
                .Switch = "mmpolicy="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 17
            End With

            With .Item(3)
                .Index = 3
                .DisplayName = "QM Policy"
                .Switch = "qmpolicy="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 18
            End With

            With .Item(4)
                .Index = 4
                .DisplayName = "Protocol"
                .Switch = "protocol="
                .InputControlType = InputControlTypeEnum.ComboBox
                ' The upper bound of 4 and Count = 5 must match: five choices in slots 0..4.
                ' DisplayName is the shown text, while Switch holds the token paired with
                ' "protocol=".
                ReDim .ComboBoxItems.Item(4)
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
                ' Protocol is the only fixed-choice option in this list with AutoQuote set. The
                ' other combo boxes leave it at its default.
                .AutoQuote = True
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 9
            End With

            With .Item(5)
                .Index = 5
                .DisplayName = "Source Port"
                .Switch = "srcport="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 10
            End With

            With .Item(6)
                .Index = 6
                .DisplayName = "Destination Port"
                .Switch = "dstport="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 11
            End With

            With .Item(7)
                .Index = 7
                .DisplayName = "Mirrored"
                .Switch = "mirrored="
                .InputControlType = InputControlTypeEnum.ComboBox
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

            With .Item(8)
                .Index = 8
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

            With .Item(9)
                .Index = 9
                ' Inbound and outbound actions use identical three-choice lists that are built
                ' separately, so a new action choice must be added to both.
                .DisplayName = "Action In bound"
                .Switch = "actioninbound="
                .InputControlType = InputControlTypeEnum.ComboBox
                ReDim .ComboBoxItems.Item(2)
                .ComboBoxItems.Count = 3
                .ComboBoxItems.Item(0).DisplayName = "Permit"
                .ComboBoxItems.Item(0).Switch = "permit"
                .ComboBoxItems.Item(1).DisplayName = "Block"
                .ComboBoxItems.Item(1).Switch = "block"
                .ComboBoxItems.Item(2).DisplayName = "Negotiate"
                .ComboBoxItems.Item(2).Switch = "negotiate"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 19
            End With

            With .Item(10)
                .Index = 10
                .DisplayName = "Action Out bound"
                .Switch = "actionoutbound="
                .InputControlType = InputControlTypeEnum.ComboBox
                ReDim .ComboBoxItems.Item(2)
                .ComboBoxItems.Count = 3
                .ComboBoxItems.Item(0).DisplayName = "Permit"
                .ComboBoxItems.Item(0).Switch = "permit"
                .ComboBoxItems.Item(1).DisplayName = "Block"
                .ComboBoxItems.Item(1).Switch = "block"
                .ComboBoxItems.Item(2).DisplayName = "Negotiate"
                .ComboBoxItems.Item(2).Switch = "negotiate"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 20
            End With

            With .Item(11)
                .Index = 11
                .DisplayName = "Source Mask"
                .Switch = "srcmask="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 14
            End With

            With .Item(12)
                .Index = 12
                .DisplayName = "Destination Mask"
                .Switch = "dstmask="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 15
            End With

            With .Item(13)
                .Index = 13
                .DisplayName = "Tunnel Destination Address"
                .Switch = "tunneldstaddress="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 16
            End With

            With .Item(14)
                .Index = 14
                .DisplayName = "Provide Kerberos Authentication"
                .Switch = "kerberos="
                .InputControlType = InputControlTypeEnum.ComboBox
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Count = 2
                .ComboBoxItems.Item(0).DisplayName = "No"
                .ComboBoxItems.Item(0).Switch = "no"
                .ComboBoxItems.Item(1).DisplayName = "Yes"
                .ComboBoxItems.Item(1).Switch = "yes"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 21
            End With

            ' The preshared key and root certificate entries are free-text boxes with AutoQuote
            ' on, unlike Kerberos, which is a yes/no choice.
            With .Item(15)
                .Index = 15
                .DisplayName = "Provide Authentication Using Preshared Key"
                .Switch = "psk="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 22
            End With

            With .Item(16)
                .Index = 16
                .DisplayName = "Provide Authentication Using Root Certificate"
                .Switch = "rootca="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 23
            End With

            With .Item(17)
                .Index = 17
                .DisplayName = "Help"
                .Switch = "?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Help takes the highest position, 24, right after the last option at 23.
                .SyntaxPosition = 24
            End With

        End With
    End Function


End Module
Module IPSecurity_Dynamic_Set

    ''' <summary>
    ''' Builds the "set" menu: five subcommand records in the shared tree. Four of them call the
    ''' initializer for their own option list, and the last is help.
    ''' </summary>
    Public Function InitializeNetshIPSecurityDynamicSetData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(9).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection
            ' Sizing must happen before any child initializer runs, because the rule initializer
            ' indexes into these slots through the tree. A later ReDim without Preserve would
            ' replace the array and drop what the children filled. An upper bound of 4 with Count
            ' = 5 gives slots 0..4.
            ReDim .Item(4)
            .Count = 5
            ' Set True for this menu, where one subcommand is chosen, and IsEndOfBranch is left
            ' unset. The option lists do the reverse.
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh IPSecurity Dynamic Set"

            With .Item(0)
                .DisplayName = "Config"
                .FullName = "IPsec Configuration and Boot Time Behavior"
                .Switch = "config"
                ' Every subcommand sits at SyntaxPosition 6, just before the rule list's options,
                ' which begin at 7.
                .SyntaxPosition = 6
                .Index = 0
                InitializeNetshIPSecurityDynamicSetConfigData(parentIndeX_)
            End With

            With .Item(1)
                .DisplayName = "MM policy"
                .FullName = "Main Mode Policy"
                .Switch = "mmpolicy"
                .SyntaxPosition = 6
                .Index = 1
                InitializeNetshIPSecurityDynamicSetMMPolicyData(parentIndeX_)
            End With

            With .Item(2)
                .DisplayName = "QM policy"
                .FullName = "Quick Mode Policy"
                .Switch = "qmpolicy"
                .SyntaxPosition = 6
                .Index = 2
                InitializeNetshIPSecurityDynamicSetQMPolicyData(parentIndeX_)
            End With

            With .Item(3)
                .DisplayName = "Rule"
                .FullName = "Rule and Associated Filters"
                .Switch = "rule"
                .SyntaxPosition = 6
                .Index = 3
                ' The rule initializer ignores this With context and reaches this record, slot 3,
                ' through its own global tree path. It depends on the ReDim above having run, and
                ' its return value is discarded.
                InitializeNetshIPSecurityDynamicSetRuleData(parentIndeX_)
            End With

            ' Help is the last menu slot and, like help in the option lists, runs on double-click
            ' instead of opening a sub-list.
            With .Item(4)
                .DisplayName = "Help"
                .FullName = "Help"
                .Switch = "?"
                .SyntaxPosition = 6
                .Index = 4
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
            End With
        End With
    End Function

End Module
