' Builds the second level of the DSGET branch. InitializeDSGETData lays out ten object-type
' entries under ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).
' After naming each entry, it calls that type's own initializer to fill the entry's
' sub-collection. The ten-slot array must exist before any of those calls, because each one
' reaches into its slot, as InitializeDSGetContact does with slot 1. Every entry gets
' SyntaxPosition 2, one below the 3 that starts the contact list.
Option Strict Off
Option Explicit On
''' <summary>
''' Holds only InitializeDSGETData, which fills this level and then runs the ten deeper initializers
''' in slot order.
''' </summary>
Module DSGET_Declarations
    'Initializes DSGET_Data( ) commands 
    'Date -       8/24/09

    Public Function InitializeDSGETData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        '*******************Initialize Initial Values
        '*************Declare Item Main Data

        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Count = 10
        ' Set True here, while the contact level filled by InitializeDSGetContact sets it False.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.ExtractDataOfSelectedItemOnly = True
        ' Set False because every entry below gets a sub-collection from its initializer; the
        ' contact level, whose entries get none, sets True.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.IsEndOfBranch = False

        ' -1 falls outside slots 0 to 9, so no object type starts out marked as selected.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.CurrentlySelectedItemIndex = -1

        'Initialize SubCommand Collection Item = 
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item = _
        New MyCommandItem(9) {}

        'Initialize 1st Item 
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).DisplayName = "Computer"
        ' Each slot is named first and then its initializer is called, and the value each
        ' initializer returns is never used.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).Switch = "computer"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).SyntaxPosition = 2
        ' Index equals the slot number for all ten entries.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(0).Index = 0

        '1.1 Initialize SubCommandCollection.Item = 
        InitializeDSGETcomputer(parentIndeX_)

        'Initialize 2nd Item 
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).DisplayName = "Contact"
        ' InitializeDSGetContact writes its 27 entries under slot 1, so this entry and that
        ' function must stay paired at index 1.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).Switch = "contact"
        ' Every entry at this level uses SyntaxPosition 2, which sits below every position the
        ' contact list uses (3 to 29).
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).SyntaxPosition = 2
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(1).Index = 1

        '1.2 Initialize SubCommandCollection.Item = 
        InitializeDSGetContact(parentIndeX_)

        'Initialize 3rd Item 
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).DisplayName = "Group"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).Switch = "group"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).SyntaxPosition = 2
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(2).Index = 2

        '1.3 Initialize SubCommandCollection.Item = 
        InitializeDSGETGroup(parentIndeX_)

        'Initialize 4th Item 
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).DisplayName = "OU"
        ' OU is the only entry here that also gets a FullName, the long form of its short
        ' DisplayName.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).FullName = "Organizational Unit"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).Switch = "ou"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SyntaxPosition = 2
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).Index = 3

        '1.4 Initialize SubCommandCollection.Item =
        InitializeDSGETOU(parentIndeX_)

        'Initialize 5th Item 
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).DisplayName = "Server"
        ' Each Switch at this level is a single lowercase word with no dash, unlike the dashed
        ' switches in the contact list.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).Switch = "server"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SyntaxPosition = 2
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).Index = 4

        '1.5 Initialize SubCommandCollection.Item =
        InitializeDSGETServer(parentIndeX_)

        'Initialize 6th Item 
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).DisplayName = "User"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).Switch = "user"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SyntaxPosition = 2
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).Index = 5

        '1.6 Initialize SubCommandCollection.Item =
        InitializeDSGETUser(parentIndeX_)

        'Initialize 7th Item 
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6).DisplayName = "Subnet"
        ' Subnet follows the same name, switch, position and Index pattern before its initializer
        ' is called.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6).Switch = "subnet"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6).SyntaxPosition = 2
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6).Index = 6

        '1.7 Initialize SubCommandCollection.Item =
        InitializeDSGETSubnet(parentIndeX_)

        'Initialize 8th Item 
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7).DisplayName = "Site"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7).Switch = "site"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7).SyntaxPosition = 2
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(7).Index = 7

        '1.8 Initialize SubCommandCollection.Item =
        InitializeDSGETSite(parentIndeX_)


        'Initialize 9th Item 
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8).DisplayName = "Quota"
        ' Quota sits in slot 8, and its Index is set to the same number.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8).Switch = "quota"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8).SyntaxPosition = 2
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(8).Index = 8

        '1.9 Initialize SubCommandCollection.Item =
        InitializeDSGETQuota(parentIndeX_)

        'Initialize 10th Item 
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(9).DisplayName = "Partition"
        ' Slot 9 is the last of the ten. Adding an object type needs the count of 10 and the array
        ' bound of 9 raised together, an Index equal to the new slot, and an initializer call
        ' after it.
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(9).Switch = "partition"
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(9).SyntaxPosition = 2
        ADCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(1).SubCommandsCollection.Item(9).Index = 9

        '1.10 Initialize SubCommandCollection.Item =
        InitializeDSGETPartition(parentIndeX_)

    End Function
End Module
