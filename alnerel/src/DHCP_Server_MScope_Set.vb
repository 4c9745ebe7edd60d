''' <summary>
''' Fills the node for the seven netsh dhcp server mscope set subcommands in the global command
''' tree. The node is reached from root entry parentIndeX_ through child slots 2, 2, 6 and 4. It
''' resizes that node's item array and marks it as a pick-one list. Each of the seven slots then
''' gets a display name, switch, syntax position and index before its own parameter list is built.
''' The comment, lease, mscope and name lists are written straight into the tree by their modules,
''' so they must run after the resize here; the scope life, state and TTL lists are built as
''' separate collections and assigned in.
''' </summary>
Module DHCP_Server_MScope_Set
    ''' <summary>
    ''' parentIndeX_ selects the root tree entry, and the whole path below it must already exist.
    ''' The body's first statement is a ReDim without Preserve, which replaces the set node's item
    ''' array with a new one of seven slots, 0 to 6. Anything written into those children before
    ''' this call is therefore discarded.
    ''' </summary>
    Public Function InitializeNetshDHCPServerMScopeSetData( _
    ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' ************************************************************************************
        ' 'netsh dhcp server [\\<Computer Name>] mscope <Scope Address> {
        '           [set comment [<Scope Comment>] | set lease [<time>] | set state <dwState>]
        '               | set scopelife <time> | set ttl <time> }
        ' ************************************************************************************
        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6). _
            SubCommandsCollection.Item(4).SubCommandsCollection.Item(6)

        ' Count is kept by hand and must match the array: the ReDim to upper bound 6 gives seven
        ' slots, hence 7. Adding a subcommand means raising both the upper bound and this count.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6). _
        SubCommandsCollection.Item(4).SubCommandsCollection.Count = 7

        ' True marks this level as one where a single subcommand is chosen, whereas the parameter
        ' lists below it set the flag False.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6). _
            SubCommandsCollection.Item(4).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True

        ' -1 starts the node with no subcommand selected; valid selections run from 0 to 6.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6). _
            SubCommandsCollection.Item(4).SubCommandsCollection.CurrentlySelectedItemIndex = -1

        ' Label for this level only; each child list sets its own, such as Netsh DHCP Server
        ' MScope Set State.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6). _
            SubCommandsCollection.Item(4).SubCommandsCollection.ParentName = "Netsh DHCP Server MScope Set"


        ' ********************************************************************
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2). _
                    SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).DisplayName = "Comment"


        ' Switch is the word placed after set in the built command, so this slot yields set
        ' comment.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2). _
                    SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).Switch = "comment"

        ' All seven subcommands use position 8. Counting tokens as the Name module's comments do,
        ' netsh dhcp server <Computer Name> mscope <Scope Address> set fill positions 1 to 7. The
        ' subcommand word is therefore the eighth, and its arguments start at 9.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2). _
                    SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SyntaxPosition = 8

        ' Index repeats the slot number; keep the two in step when reordering subcommands.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2). _
                    SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).Index = 0

        ' This module receives parentIndeX_ instead of returning a list, because it writes into
        ' slot 0's SubCommandsCollection along the same tree path. That is why the call has to
        ' follow the ReDim, which would otherwise wipe what it wrote.
        DHCP_Server_MScope_Set_Comment.InitializeNetshDHCPServerMScopeSetCommentData(parentIndeX_)

        ' ****************************************************************************
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2). _
                    SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).DisplayName = "Lease"


        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2). _
                    SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).Switch = "lease"

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2). _
            SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SyntaxPosition = 8

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2). _
        SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).Index = 1

        ' Same in-place pattern as the comment slot, filling slot 1's parameter list.
        DHCP_Server_MScope_Set_Lease.InitializeNetshDHCPServerMScopeSetLeaseData(parentIndeX_)


        ' **************************************************************************

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2). _
                    SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).DisplayName = "Multicast scope"

        ' Display name and switch differ here: the list shows Multicast scope, but the word
        ' emitted is mscope.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2). _
                    SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).Switch = "mscope"

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2). _
            SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SyntaxPosition = 8

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2). _
        SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).Index = 2

        ' In-place fill of slot 2, again relying on the array created by the ReDim at the top.
        DHCP_Server_MScope_Set_MScope.InitializeNetshDHCPServerMScopeSetMScopeData(parentIndeX_)
        ' ***************************************************************

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2). _
                    SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).DisplayName = "Name"


        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2). _
                    SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).Switch = "name"

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2). _
            SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SyntaxPosition = 8

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2). _
        SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).Index = 3

        ' Fills slot 3 in place; that module resizes its own list to four items (server, scope,
        ' new name, help).
        DHCP_Server_MScope_Set_Name.InitializeNetshDHCPServerMScopeSetNameData(parentIndeX_)

        ' *************************************************************************************
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2). _
            SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).DisplayName = "Scope life"


        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2). _
                    SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).Switch = "scopelife"

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2). _
            SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SyntaxPosition = 8

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2). _
        SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).Index = 4

        ' The scope life module takes no index and builds a free-standing collection through its
        ' return value. Assigning it here replaces whatever list slot 4 held.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2). _
        SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SubCommandsCollection = _
        DHCP_Server_MScope_Set_ScopeLife.InitializeNetshDHCPServerMScopeSetScopeLifeData()

        ' *********************************************************************************

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2). _
                   SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).DisplayName = "State"


        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2). _
                    SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).Switch = "state"

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2). _
            SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).SyntaxPosition = 8

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2). _
        SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).Index = 5

        ' Slot 5 gets a fresh four-item list whose value item offers Deactivate (0) and Activate
        ' (1).
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2). _
        SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).SubCommandsCollection = _
        DHCP_Server_MScope_Set_State.InitializeNetshDHCPServerMScopeSetStateData()

        ' ******************************************************************************

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2). _
                  SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).DisplayName = "Time to live"


        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2). _
                    SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).Switch = "ttl"

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2). _
            SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SyntaxPosition = 8

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2). _
        SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).Index = 6

        ' Slot 6, the last of the seven counted above, is filled the same way as slots 4 and 5.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2). _
        SubCommandsCollection.Item(6).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SubCommandsCollection = _
        DHCP_Server_MScope_Set_TTL.InitializeNetshDHCPServerMScopeSetTTLData()

    End Function
End Module
