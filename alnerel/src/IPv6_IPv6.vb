''' <summary>
''' Builds the IPv6 command level of the shared tree in place, under the node reached from
''' parentIndeX_ through sub-command slots 8 and 6, which must already exist. A new twelve-slot
''' array is assigned first. Each used slot then gets its label, switch, syntax position and index.
''' Commands that take further options call a builder in another module, which writes their option
''' list under this same path plus the command's slot number, so the slot numbers here and in those
''' builders must stay in step. The function has no Return, so callers always receive Nothing.
''' </summary>
Module IPv6_IPv6
    ''' <summary>
    ''' Fills the IPv6 command group entries in the shared tree under parentIndeX_, at slots 8 and
    ''' 6. The array has twelve slots, 0 to 11, and nine of them get an entry below.
    ''' </summary>
    Public Function InitializeNetshInterfaceIPv6IPv6Data(ByVal parentIndeX_ As Int32) As alnerel.MyCommandItemCollection

        ' Assigning a fresh array replaces the collection's items outright, so running this
        ' function again drops every option list written earlier, and only the builder calls below
        ' refill them.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item = _
            New alnerel.MyCommandItem(11) {}

        ' Count is 12, the array length, so a walk up to Count - 1 reaches set, show and
        ' uninstall in slots 9 to 11. Slots 0, 4 and 6 stay empty.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Count = 12

        ' This flag is True at the command level, while the option lists that the dump and renew
        ' builders create set the same flag to False.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        ' -1 is outside every valid slot.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ' The option lists one level down carry longer parent names, such as "Netsh Interface IPv6
        ' Dump" and "Netsh Interface IPv6 Renew".
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.ParentName = "Netsh IPv6"


        '1  add
        '/////////////////////////////////////////////////////
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).DisplayName = "Add"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).Switch = "add"
        ' All entries at this level share syntax position 5, the same as in the 6to4 group.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).SyntaxPosition = 5
        ' Index equals the array slot. Each entry sits in the slot its child builder fills.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(1).Index = 1
        ' The add, delete, dump, renew, set and show builders take parentIndeX_ and write into the
        ' tree themselves. Each must run after the array is assigned above, because replacing the
        ' array later would discard their data.
        IPv6_IPv6_Add.InitializeNetshInterfaceIPv6IPv6AddData(parentIndeX_)


        '2  delete
        '/////////////////////////////////////////////////////
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).DisplayName = "Delete"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).Switch = "delete"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).SyntaxPosition = 5
        ' Delete's Index 2 follows add at 1, and slot 0 is never filled, so no command at this
        ' level carries index 0.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(2).Index = 2
        IPv6_IPv6_Delete.InitializeNetshInterfaceIPv6IPv6DeleteData(parentIndeX_)

        '3 dump
        '/////////////////////////////////////////////////////
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(3).DisplayName = "Dump"
        ' Position 5 keeps the command word ahead of its options, since the dump builder gives the
        ' output-file option 7 and its help 8.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(3).Switch = "dump"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(3).SyntaxPosition = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(3).Index = 3
        ' Dump and renew are both flagged ExecuteOnDBLClick and also get a child list built.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(3).ExecuteOnDBLClick = True
        ' The dump builder writes its two options into slot 3's own list, so dump must stay in
        ' slot 3 or those options end up under another entry.
        IPv6_IPv6_Dump.InitializeNetshInterfaceIPv6IPv6DumpData(parentIndeX_)

        '    5. install
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).DisplayName = "Install"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).Switch = "install"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).SyntaxPosition = 5
        ' Slot 4 before this one is never filled, so it keeps a default item with no label or
        ' switch.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).Index = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).ExecuteOnDBLClick = True
        ' Install, reset and uninstall are marked as leaves and get no child builder; besides that
        ' they only carry ExecuteOnDBLClick.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(5).IsLeaf = True


        '7. renew
        '////////////////////////////////////////////////////
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(7).DisplayName = "Renew"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(7).Switch = "renew"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(7).SyntaxPosition = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(7).Index = 7
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(7).ExecuteOnDBLClick = True
        ' The renew builder writes its interface and help options into slot 7's list, so moving
        ' renew out of slot 7 would leave those options under a different entry.
        IPv6_IPv6_Renew.InitializeNetshInterfaceIPv6IPv6RenewData(parentIndeX_)


        '8  reset
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(8).DisplayName = "Reset"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(8).Switch = "reset"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(8).SyntaxPosition = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(8).Index = 8
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(8).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(8).IsLeaf = True


        '9 set
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).DisplayName = "Set"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).Switch = "set"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).SyntaxPosition = 5
        ' The set address builder writes under slots 8, 6, 9 and 0 from the same parent, so set
        ' must keep index 9 for that option list to sit beneath it.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(9).Index = 9
        ' Like add and delete, set and show have no ExecuteOnDBLClick flag; only their child lists
        ' are built.
        IPv6_IPv6_Set.InitializeNetshInterfaceIPv6IPv6SetData(parentIndeX_)

        '   10. show
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).DisplayName = "Show"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).Switch = "show"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).SyntaxPosition = 5
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(10).Index = 10
        IPv6_IPv6_Show.InitializeNetshInterfaceIPv6IPv6ShowData(parentIndeX_)

        '11  uninstall
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(11).DisplayName = "Uninstall"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(11).Switch = "uninstall"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(11).SyntaxPosition = 5
        ' Uninstall fills the final slot 11, which is Count - 1. Adding a command after it means
        ' raising both the array bound in the first assignment and Count.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(11).Index = 11
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(11).ExecuteOnDBLClick = True
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(8).SubCommandsCollection.Item(6).SubCommandsCollection.Item(11).IsLeaf = True

    End Function
End Module
