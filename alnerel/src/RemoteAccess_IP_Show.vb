' Builds the Show level under RemoteAccess IP as four items at syntax position 6. None has a child
' collection, and all execute on double-click. Configuration and Bcast name Rsl are also marked as
' leaves, and each Index follows its array slot, which puts Help at 2 ahead of Preferred adapter
' at 3.
Option Explicit On
Friend Module RemoteAccess_IP_Show
#Region "Uninitialized Global Variables"

#End Region

    Friend Function InitializeNetshRemoteAccessIPShowData() As MyCommandItemCollection
        With InitializeNetshRemoteAccessIPShowData
            'Config
            'Broadcastnameresolution
            'Help or -?
            'Preferredadapter
            'REQUIRED: sets size of array-objects.
            .Item = New MyCommandItem(0 To 3) {}
            ' Count of 4 must match the (0 To 3) allocation, and -1 lies outside 0 to 3, so
            ' nothing starts selected.
            .Count = 4
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh RemoteAccess IP Show"

            .Item(0).DisplayName = "Configuration"          'REQUIRED
            .Item(0).FullName = "Current Remote Access IP Configuration"
            .Item(0).Switch = "config"
            .Item(0).SyntaxPosition = 6  ' ## RA_IP_Show_ ##
            .Item(0).Index = 0
            .Item(0).ExecuteOnDBLClick = True
            .Item(0).IsLeaf = True

            .Item(1).DisplayName = "Bcast name Rsl"
            .Item(1).FullName = "Broadcast Name Resolution using NetBIOS over TCP/IP."
            .Item(1).Switch = "broadcastnameresolution"
            .Item(1).SyntaxPosition = 6  ' ## RA_IP_Show_ ##
            .Item(1).Index = 1
            .Item(1).ExecuteOnDBLClick = True
            .Item(1).IsLeaf = True

            .Item(2).DisplayName = "Help"
            .Item(2).Switch = "?"
            .Item(2).SyntaxPosition = 6  ' ## RA_IP_Show_ ##
            .Item(2).Index = 2
            .Item(2).ExecuteOnDBLClick = True

            .Item(3).DisplayName = "Preferred adapter"
            .Item(3).FullName = "Preferred Adapter for Routing and Remote Access Service."
            .Item(3).Switch = "preferredadapter"
            .Item(3).SyntaxPosition = 6  ' ## RA_IP_Show_ ##
            .Item(3).Index = 3
            ' Unlike the first two items, Preferred adapter is not marked as a leaf.
            .Item(3).ExecuteOnDBLClick = True
        End With
    End Function


#Region "Uninitialized"

#End Region
End Module
