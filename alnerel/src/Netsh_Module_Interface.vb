Module IPv6
    ''' <summary>
    ''' Fills entries 0 to 11 of the sub-list found at path parentIndeX_ → 8 → 6 in the global
    ''' command tree. For each entry, the display text, switch, syntax position and index are
    ''' written first, and then any sub-initializer for that entry is called with the same
    ''' parentIndeX_. Nothing is read back from those calls here.
    ''' </summary>
    Public Function InitializeNetshInterfaceIPv6Data(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' ReDim without Preserve discards whatever this array held, so it must run before any
        ' entry below is written. Upper bound 11 gives twelve slots, 0 through 11, which must
        ' agree with the Count of 12 set next.
        ReDim Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(11)
        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection
            ' Count is kept by hand and must equal the array length. If entries are added or
            ' removed, update this and the ReDim bound together.
            .Count = 12
            .ExtractDataOfSelectedItemOnly = True
            .ParentName = "Netsh Interface IPv6"
            ' The selection starts at -1, which lies outside the 0-based range of valid entries.
            .CurrentlySelectedItemIndex = -1
        End With

        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0)
            .DisplayName = "IPv6 to IPv4"
            .FullName = "IPv6 to IPv4 Tunnel"
            .Switch = "6to4"
            ' This entry and ISATAP (Item 6) carry syntax position 4, while every other entry in
            ' this list carries 5.
            .SyntaxPosition = 4
            ' Index repeats the slot number in Item(0); each entry below keeps the two equal.
            .Index = 0
        End With
        ' Runs only after Item(0) holds its own fields, so the sub-initializer works on an entry
        ' that is already labelled.
        InitializeNetshInterfaceIPv66to4Data(parentIndeX_)

        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1)
            .DisplayName = "Add"
            .FullName = "Add Configuration Entry"
            .Switch = "add"
            .SyntaxPosition = 5
            .Index = 1
        End With
        InitializeNetshInterfaceIPv6IPv6AddData(parentIndeX_)

        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2)
            .DisplayName = "Delete"
            .FullName = "Delete Configuration Entry"
            .Switch = "delete"
            .SyntaxPosition = 5
            .Index = 2
        End With
        InitializeNetshInterfaceIPv6IPv6DeleteData(parentIndeX_)

        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(3)
            .DisplayName = "Dump"
            .FullName = "Dump Configuration"
            .Switch = "dump"
            .SyntaxPosition = 5
            .Index = 3
            ' ExecuteOnDBLClick is set on Dump, Help, Install, Renew, Reset and Un-install, but
            ' not on entries that lead to further sub-lists such as Add, Set or Show.
            .ExecuteOnDBLClick = True
        End With
        InitializeNetshInterfaceIPv6IPv6DumpData(parentIndeX_)

        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(4)
            .DisplayName = "Help"
            ' Help has no FullName and no sub-initializer, so it stays a single entry whose switch
            ' is "?".
            .Switch = "?"
            .SyntaxPosition = 5
            .Index = 4
            .ExecuteOnDBLClick = True
        End With

        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5)
            .DisplayName = "Install"
            .FullName = "Install IPv6 Protocol"
            .Switch = "install"
            .SyntaxPosition = 5
            .Index = 5
            .ExecuteOnDBLClick = True
        End With

        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(6)
            .DisplayName = "ISATAP"
            .FullName = "Intra-Site Automatic Tunnel Addressing Protocol"
            .Switch = "isatap"
            .SyntaxPosition = 4
            .Index = 6
        End With
        ' Fills the four-entry ISATAP list through InitializeNetshInterfaceIPv6ISATAPData, below
        ' in this file, which re-walks the same path from parentIndeX_.
        InitializeNetshInterfaceIPv6ISATAPData(parentIndeX_)

        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(7)
            .DisplayName = "Renew"
            .FullName = "Restart IPv6 Interfaces"
            .Switch = "renew"
            .SyntaxPosition = 5
            .Index = 7
            .ExecuteOnDBLClick = True
        End With
        InitializeNetshInterfaceIPv6IPv6RenewData(parentIndeX_)

        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(8)
            .DisplayName = "Reset"
            .FullName = "Reset Configuration"
            .Switch = "reset"
            .SyntaxPosition = 5
            .Index = 8
            .ExecuteOnDBLClick = True
        End With

        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9)
            .DisplayName = "Set"
            .FullName = "Set Configuration"
            .Switch = "set"
            .SyntaxPosition = 5
            .Index = 9
        End With
        InitializeNetshInterfaceIPv6IPv6SetData(parentIndeX_)

        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10)
            .DisplayName = "Show"
            .FullName = "Show Configuration"
            .Switch = "show"
            .SyntaxPosition = 5
            .Index = 10
        End With
        InitializeNetshInterfaceIPv6IPv6ShowData(parentIndeX_)

        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(11)
            .DisplayName = "Un-install"
            .FullName = "Uninstall IPv6 Protocol"
            .Switch = "uninstall"
            .SyntaxPosition = 5
            .Index = 11
            .ExecuteOnDBLClick = True
        End With
    End Function
End Module

Module IPv6_Show_ExcludedPortRnage
    ''' <summary>
    ''' Builds a new, free-standing collection and returns it rather than writing into the global
    ''' tree. It is marked IsEndOfBranch, and ExtractDataOfSelectedItemOnly is False, unlike the
    ''' branch lists above.
    ''' </summary>
    Public Function InitializeNetshInterfaceIPv6IPv6ShowExcludedPortRnageData() As MyCommandItemCollection
        Dim MmyCommandItemCollection_ As New MyCommandItemCollection
        With MmyCommandItemCollection_
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With
        Dim itm As New MyCommandItem
        ' ndx starts at -1 so that the first increment gives index 0. sxp starts at 6, so the
        ' three items get syntax positions 7, 8 and 9 in order.
        Dim ndx As Integer = -1
        Dim sxp As Integer = 6

        itm = InitializeMyCommandItem()
        ndx += 1
        sxp += 1
        With itm
            .Index = ndx
            .DisplayName = "protocol"
            .Switch = "protocol="
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            .IsRequired = True
            .AutoQuote = True
            ' The protocol choices come from SetComboBoxData, with indices drawn from
            ' IncrementComboIndex after the leading call with (True, True).
            IncrementComboIndex(True, True)
            SetComboBoxData(.ComboBoxItems, "TCP", "tcp", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "UDP", "udp", IncrementComboIndex(False, False))
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = sxp
        End With
        ' Each item grows the array by one with ReDim Preserve, keeping the items already placed.
        ' After the help item the array has three slots, 0 to 2.
        ReDim Preserve MmyCommandItemCollection_.Item(ndx)
        MmyCommandItemCollection_.Item(ndx) = itm

        itm = InitializeMyCommandItem()
        ndx += 1
        sxp += 1
        With itm
            .Index = ndx
            .DisplayName = "Store"
            .Switch = "store="
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            ' Unlike the protocol item, this combo array is allocated directly with upper bound 1,
            ' which gives two slots. Its Count is set to 2 to match before the entries are filled
            ' through IncrementComboIndex.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            .ComboBoxItems.Count = 2
            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Active"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "active"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Persistent (Default)"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "persistent"
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = sxp
        End With
        ReDim Preserve MmyCommandItemCollection_.Item(ndx)
        MmyCommandItemCollection_.Item(ndx) = itm

        ' The help item is built with New rather than InitializeMyCommandItem, and it sets only
        ' the help-related fields listed below.
        Dim Help_commanD_ As New MyCommandItem
        ndx += 1
        sxp += 1
        With Help_commanD_
            .Index = ndx
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = sxp
        End With
        ReDim Preserve MmyCommandItemCollection_.Item(ndx)
        MmyCommandItemCollection_.Item(ndx) = Help_commanD_
        ' Count is derived from the last index: ndx ends at 2, so Count is 3, matching the array
        ' length.
        MmyCommandItemCollection_.Count = ndx + 1
        Return MmyCommandItemCollection_
    End Function
End Module

Module IPv6_ISATAP
    ''' <summary>
    ''' Same pattern as the IPv6 list, one level deeper at path parentIndeX_ → 8 → 6 → 6. Four
    ''' entries are written, and the Set and Show sub-initializers are called after their entries
    ''' are labelled.
    ''' </summary>
    Public Function InitializeNetshInterfaceIPv6ISATAPData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' Upper bound 3 gives four slots, which must match the Count of 4 below. As above, this
        ' ReDim clears the array, so it must come before the With blocks.
        ReDim Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(6).SubCommandsCollection.Item(3)
        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(6).SubCommandsCollection
            .Count = 4
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh IPv6 ISATAP"
        End With

        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(6).SubCommandsCollection.Item(0)
            .DisplayName = "Dump"
            .FullName = "Dump Configuration"
            .Switch = "dump"
            .SyntaxPosition = 5
            .Index = 0
            .ExecuteOnDBLClick = True
            ' Dump is the only entry here whose sub-collection is assigned from a function's
            ' return value. Set and Show instead call initializers that take parentIndeX_ and
            ' whose results are not stored by this code.
            .SubCommandsCollection = InitializeNetshInterfaceIPv6ISATAPDumpData()
        End With

        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1)
            .DisplayName = "Help"
            .Switch = "?"
            .SyntaxPosition = 5
            .Index = 1
            .ExecuteOnDBLClick = True
        End With

        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2)
            .DisplayName = "Set"
            .FullName = "Set Configuration"
            .Switch = "set"
            .SyntaxPosition = 5
            .Index = 2
        End With
        ' This call must come after Item(2) is labelled, mirroring the order used in the IPv6
        ' list.
        InitializeNetshInterfaceIPv6ISATAPSetData(parentIndeX_)

        With Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(6).SubCommandsCollection.Item(3)
            .DisplayName = "Show"
            .FullName = "Show Configuration"
            .Switch = "show"
            .SyntaxPosition = 5
            .Index = 3
        End With
        ' This is the final step, so Item(3) is fully set before its initializer runs.
        InitializeNetshInterfaceIPv6ISATAPShowData(parentIndeX_)
    End Function
End Module
