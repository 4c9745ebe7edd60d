' Builds the seven entries of the Set level of a netsh DHCP server scope branch inside the shared
' NetCommandsVirtualListviewTrEE_ tree, at the fixed path of child indexes 2, 2, 7, 4 below the
' root entry chosen by parentIndeX_. The function first allocates the child array at that path. It
' then fills each slot's display text, switch, syntax position and index, and right after each
' slot calls the initializer that builds that slot's own children. Those initializers reach into
' the same path, so the slot they use must already exist: the allocation has to run before any of
' them, and the path above it must have been built before this function runs.
Option Strict Off
Option Explicit On
Module DHCP_Server_Scope_Set

    ''' <summary>
    ''' parentIndeX_ selects the root entry, and every statement below, and every initializer it
    ''' calls, uses it as the first index. An index outside the root array therefore fails on the
    ''' very first access, before anything is written.
    ''' </summary>
    Public Function InitializeNetshDHCPServerScopeSetData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        '/By design, AutoQuote is set to true for all enter string values
        '/ (Autoquoting is placing quotations after the switch "commandname=the quoted string value"
        '/ and is done internally at execution time)


        ReDim NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6)

        ' The ReDim above, with upper bound 6, creates slots 0 through 6, so a Count of 7 matches
        ' the array length. ReDim without Preserve also discards any items built earlier at this
        ' level, so calling this function again rebuilds the whole level, and through the
        ' initializer calls below, every subtree under it.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Count = 7

        ' The flag is True here, where the slots are seven alternative subcommands. It is False in
        ' the Scope, State and Superscope collections, whose slots are input fields and a help
        ' entry.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        ' -1 lies below the first array index 0, so no slot starts out selected.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ' ParentName holds the command path as readable text. Each child collection shown below
        ' uses the same text with its own word appended, for example "Netsh DHCP Server Scope Set
        ' Scope".
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.ParentName = "Netsh DHCP Server Scope Set"


        ' Every slot at this level gets SyntaxPosition 8. The leaf items below instead spread
        ' values from 4 to 11 across their fields.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).DisplayName = "Comment"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).Switch = "comment"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SyntaxPosition = 8
        ' Index repeats the slot's own array position, here 0, and each of the following slots
        ' keeps that equality, up to 6.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).Index = 0
        ' The child initializer runs only after the slot's own fields are set. It receives the
        ' same parentIndeX_, so it walks the identical path to reach this slot.
        InitializeNetshDHCPServerScopeSetCommentData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).DisplayName = "Name"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).Switch = "name"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SyntaxPosition = 8
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).Index = 1
        InitializeNetshDHCPServerScopeSetNameData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).DisplayName = "Option value"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).Switch = "optionvalue"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SyntaxPosition = 8
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).Index = 2
        InitializeNetshDHCPServerScopeSetOptionValueData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).DisplayName = "Rsv opt value"
        ' This is the only slot at this level that also sets FullName, giving the spelled-out form
        ' of its shortened display text.
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).FullName = "Reserved Option Value"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).Switch = "reservedoptionvalue"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SyntaxPosition = 8
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).Index = 3
        InitializeNetshDHCPServerScopeSetReservedOptionValueData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).DisplayName = "Scope"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).Switch = "scope"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SyntaxPosition = 8
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).Index = 4
        ' InitializeNetshDHCPServerScopeSetScopeData fills slot 4 with three children: a server
        ' field, a required scope address field and a help entry.
        InitializeNetshDHCPServerScopeSetScopeData(parentIndeX_)


        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).DisplayName = "State"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).Switch = "state"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).SyntaxPosition = 8
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).Index = 5
        ' InitializeNetshDHCPServerScopeSetStateData fills slot 5 with four children, including a
        ' required setting picked from four listed choices.
        InitializeNetshDHCPServerScopeSetStateData(parentIndeX_)

        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).DisplayName = "Super scope"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).Switch = "superscope"
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SyntaxPosition = 8
        NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).Index = 6
        ' InitializeNetshDHCPServerScopeSetSuperscopeData fills slot 6, the last of the seven,
        ' with five children, including a required superscope name and a two-choice state list.
        InitializeNetshDHCPServerScopeSetSuperscopeData(parentIndeX_)

    End Function

End Module
