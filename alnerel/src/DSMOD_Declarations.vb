''' <summary>
''' Builds the DSMOD level of the command tree: the child collection at slot 2 under the root entry
''' chosen by parentIndeX_ gets eight object-type entries. For each slot in turn, it sets the
''' display name, a lower-case switch keyword, SyntaxPosition 2 and Index. It then calls the
''' matching initializer, which fills that entry's own option list. Every call passes the same
''' parentIndeX_, so all lists are built beneath one root. The array has to be allocated first,
''' because each child initializer writes beneath the slot just named.
''' </summary>
Module DSMOD_Declarations

    Public Function InitializeDSMODData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection

        ' *** DSMOD *** '

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Count = 8
        ' Set to True at this level, while the Contact option list beneath it sets this flag to
        ' False.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        ' Marked as an inner node because each of the eight entries carries its own sub-list. The
        ' Contact list sets IsEndOfBranch to True.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.IsEndOfBranch = False
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        ' An upper bound of 7 gives eight slots, matching the Count of 8 above. Reallocating drops
        ' every earlier entry together with its child list, so all eight initializers below must
        ' run again to rebuild them.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item = New MyCommandItem(7) {}

        '--- Computer
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).DisplayName = "Computer"
        ' Every object keyword gets SyntaxPosition 2. The Contact options start at 3, so the
        ' keyword always comes before them.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).Switch = "computer"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).SyntaxPosition = 2
        ' Index matches the slot number, from 0 here to 7 for Partition.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(0).Index = 0

        ' *** Initialize DSMOD Computer Command
        InitializeDSMODComputer(parentIndeX_)

        '--- Contact
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).DisplayName = "Contact"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).Switch = "contact"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SyntaxPosition = 2
        ' The Contact fields are set before the call below. InitializeDSMODContact writes only
        ' into this entry's SubCommandsCollection, so these values are left as they are.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).Index = 1

        ' *** Initialize DSMOD Contact Command
        InitializeDSMODContact(parentIndeX_)

        '--- Group
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).DisplayName = "Group"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).Switch = "group"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SyntaxPosition = 2
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).Index = 2

        ' *** Initialize DSMOD Group Command
        InitializeDSMODGroup(parentIndeX_)

        '--- OU
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).DisplayName = "OU"
        ' OU is the only entry here with a FullName; it sits beside the short DisplayName.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).FullName = "Organizational Unit"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).Switch = "ou"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).SyntaxPosition = 2
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(3).Index = 3

        ' *** Initialize DSMOD OU Command
        InitializeDSMODOU(parentIndeX_)

        '--- Server
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).DisplayName = "Server"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).Switch = "server"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).SyntaxPosition = 2
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(4).Index = 4

        ' *** Initialize DSMOD Server Command
        InitializeDSMODServer(parentIndeX_)

        '--- User
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).DisplayName = "User"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).Switch = "user"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).SyntaxPosition = 2
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(5).Index = 5

        ' *** Initialize DSMOD User Command
        InitializeDSMODUser(parentIndeX_)

        '--- Quota
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).DisplayName = "Quota"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).Switch = "quota"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).SyntaxPosition = 2
        ' Quota sits at slot 6, ahead of Partition.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(6).Index = 6

        ' *** Initialize DSMOD Quota Command
        InitializeDSMODQuota(parentIndeX_)

        '--- Partition
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).DisplayName = "Partition"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).Switch = "partition"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).SyntaxPosition = 2
        ' Partition fills the last slot, 7, which completes the eight-entry array allocated above.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(7).Index = 7

        ' *** Initialize DSMOD Partition Command
        InitializeDSMODPartition(parentIndeX_)

    End Function

End Module
