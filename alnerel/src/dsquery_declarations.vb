''' <summary>
''' Builds the level under sub-command 4 of tree entry parentIndeX_: ten object-type entries, from
''' computer through partition plus a "*" wildcard. For each entry the code sets a label, a switch,
''' syntax position 2, its index and double-click execution. It then immediately calls that entry's
''' own Initialize routine, which builds the option list one level deeper. The array must be
''' allocated before any slot is written or any child routine runs, because each child routine
''' indexes into Item(4).SubCommandsCollection.Item(n). For example, the contact routine writes into
''' slot 1 and marks its own list as a leaf.
''' </summary>
Module DSQUERY_Declarations

    Public Function InitializeDSQUERYData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' Count 10 matches the array allocated below: upper bound 9 gives slots 0 to 9, and each
        ' is assigned exactly once with Index equal to its slot.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Count = 10
        ' True here, whereas the contact option list below sets this to False.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        ' This list has children, unlike the option lists the child routines create, which the
        ' contact routine marks as leaves.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.IsEndOfBranch = False
        ' -1 is outside slots 0 to 9, so no object type starts out selected.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.CurrentlySelectedItemIndex = -1

        ' Reallocating discards any entries and child lists built earlier. That is why this runs
        ' before the first slot is filled and before any child initializer.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item = New MyCommandItem(9) {}

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).DisplayName = "Computer"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).Switch = "computer"
        ' All ten entries share syntax position 2 because they are alternatives for the same word
        ' of the command. The contact options below begin at 3 and run to 17.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).SyntaxPosition = 2
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).Index = 0
        ' Every entry in this list sets ExecuteOnDBLClick to True.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(0).ExecuteOnDBLClick = True

        ' Each child initializer receives the same parentIndeX_ and runs right after its slot's
        ' fields are set. The return values of all ten calls are discarded.
        InitializeDSQUERYComputer(parentIndeX_)


        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).DisplayName = "Contact"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).Switch = "contact"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).SyntaxPosition = 2
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).Index = 1
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(1).ExecuteOnDBLClick = True

        ' Builds the 15 contact options into slot 1's own collection, which depends on the
        ' allocation at 216 having created slot 1.
        InitializeDSQUERYContact(parentIndeX_)

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).DisplayName = "Group"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).Switch = "group"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).SyntaxPosition = 2
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).Index = 2
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(2).ExecuteOnDBLClick = True

        InitializeDSQUERYGroup(parentIndeX_)

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).DisplayName = "OU"
        ' The OU entry is the only one here that sets FullName as well as DisplayName.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).FullName = "Organizational Unit"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).Switch = "ou"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).SyntaxPosition = 2
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).Index = 3
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(3).ExecuteOnDBLClick = True

        InitializeDSQUERYOU(parentIndeX_)

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).DisplayName = "Server"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).Switch = "server"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).SyntaxPosition = 2
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).Index = 4
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(4).ExecuteOnDBLClick = True

        InitializeDSQUERYServer(parentIndeX_)

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).DisplayName = "Site"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).Switch = "site"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).SyntaxPosition = 2
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).Index = 5
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(5).ExecuteOnDBLClick = True

        InitializeDSQUERYSite(parentIndeX_)


        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).DisplayName = "User"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).Switch = "user"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).SyntaxPosition = 2
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).Index = 6
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(6).ExecuteOnDBLClick = True

        InitializeDSQUERYUser(parentIndeX_)

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(7).DisplayName = "Quota"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(7).Switch = "quota"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(7).SyntaxPosition = 2
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(7).Index = 7
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(7).ExecuteOnDBLClick = True

        InitializeDSQUERYQuota(parentIndeX_)

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(8).DisplayName = "Partition"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(8).Switch = "partition"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(8).SyntaxPosition = 2
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(8).Index = 8
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(8).ExecuteOnDBLClick = True

        InitializeDSQUERYPartition(parentIndeX_)

        ' The wildcard's label pads the asterisk with spaces, while its Switch stays the bare "*".
        ' It is also the only entry that is given a Description.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(9).DisplayName = " *         "
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(9).Description = "Find any objects in the directory according to criteria using a Lightweight Directory Access Protocol (LDAP) query"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(9).Switch = "*"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(9).SyntaxPosition = 2
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(9).Index = 9
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(4).SubCommandsCollection.Item(9).ExecuteOnDBLClick = True

        ' The last child initializer; after it returns, all ten slots and their sub-lists are
        ' built.
        InitializeDSQUERYstar(parentIndeX_)

    End Function


End Module
