' Builds the IP level of the Netsh RemoteAccess command tree as a fixed collection of six items.
' Add, Delete, Set and Show each call the matching initializer module for their child collection,
' so building this level also builds the whole subtree under it. Dump and Help have no child
' collection and execute on double-click, and only Dump is marked as a leaf. All six items share
' syntax position 4.
Option Explicit On
Friend Module RemoteAccess_IP
#Region "Uninitialized Global Variables"

#End Region

    ''' <summary>
    ''' Fills the function's implicit return variable through With, and that variable is returned on
    ''' exit. The (0 To 5) bound and the Count of 6 must change together whenever an item is added
    ''' or removed.
    ''' </summary>
    Friend Function InitializeNetshRemoteAccessIPData() As MyCommandItemCollection

        With InitializeNetshRemoteAccessIPData
            'Add
            'Delete
            'Dump
            'Set
            'Show
            'HELP or -?
            'REQUIRED: sets size of array-objects.
            .Item = New MyCommandItem(0 To 5) {}
            .Count = 6
            .ExtractDataOfSelectedItemOnly = True
            ' -1 lies outside the valid range 0 to 5, so the collection starts with no item
            ' selected.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh RemoteAccess"

            .Item(0).DisplayName = "Add"          'REQUIRED
            .Item(0).FullName = "Add Configuration Entry"
            .Item(0).Switch = "add"
            .Item(0).SyntaxPosition = 4  ' ## RA_IP_ ##
            .Item(0).Index = 0
            .Item(0).SubCommandsCollection = RemoteAccess_IP_Add.InitializeNetshRemoteAccessIPAddData()

            .Item(1).DisplayName = "Delete"
            .Item(1).FullName = "Delete Configuration Entry"
            .Item(1).Switch = "delete"
            .Item(1).SyntaxPosition = 4  ' ## RA_IP_ ##
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = RemoteAccess_IP_Delete.InitializeNetshRemoteAccessIPDeleteData()

            .Item(2).DisplayName = "Dump"
            .Item(2).FullName = "Display Configuration Script"
            .Item(2).Switch = "dump"
            .Item(2).SyntaxPosition = 4  ' ## RA_IP_ ##
            .Item(2).Index = 2
            .Item(2).ExecuteOnDBLClick = True    ' =True: then double-click this item will execute it.
            .Item(2).IsLeaf = True

            .Item(3).DisplayName = "Set"
            .Item(3).FullName = "Set Configuration"
            .Item(3).Switch = "set"
            .Item(3).SyntaxPosition = 4  ' ## RA_IP_ ##
            .Item(3).Index = 3
            .Item(3).SubCommandsCollection = RemoteAccess_IP_Set.InitializeNetshRemoteAccessIPSetData()

            .Item(4).DisplayName = "Show"
            .Item(4).FullName = "Show Information"
            .Item(4).Switch = "show"
            .Item(4).SyntaxPosition = 4  ' ## RA_IP_ ##
            .Item(4).Index = 4
            .Item(4).SubCommandsCollection = RemoteAccess_IP_Show.InitializeNetshRemoteAccessIPShowData()

            .Item(5).DisplayName = "Help"
            .Item(5).Switch = "?"
            .Item(5).SyntaxPosition = 4  ' ## RA_IP_ ##
            .Item(5).Index = 5
            .Item(5).ExecuteOnDBLClick = True
        End With

    End Function


#Region "Uninitialized"

#End Region
End Module
