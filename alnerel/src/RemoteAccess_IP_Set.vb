' Builds the Set level under RemoteAccess IP as seven items, all at syntax position 6. Six of them
' take their child collection from a matching initializer module, and Help has none. The Preferred
' adapter initializer numbers its parameters from the shared
' Declarations.globalNextSyntaxPosition_ rather than from fixed values. For that reason the global
' is set to 6 here before item 5 is built, and that assignment must stay ahead of the call.
Option Explicit On
Friend Module RemoteAccess_IP_Set
#Region "Uninitialized Global Variables"

#End Region


    Friend Function InitializeNetshRemoteAccessIPSetData() As MyCommandItemCollection
        With InitializeNetshRemoteAccessIPSetData
            'Access
            'Addrassign
            'Addrrequest
            'Broadcastadresolution 
            'Negotiation 
            'Preferredadapter [name=string]
            'REQUIRED: sets size of array-objects.
            .Item = New MyCommandItem(0 To 6) {}
            ' Count of 7 matches the (0 To 6) allocation above.
            .Count = 7
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh RemoteAccess IP Set"

            .Item(0).DisplayName = "Access"          'REQUIRED
            .Item(0).FullName = "Whether Clients are Given Access Beyond the Remote Access Server."
            .Item(0).Switch = "access"
            .Item(0).SyntaxPosition = 6  ' ## RA_IP_Set_ ##
            .Item(0).Index = 0
            .Item(0).SubCommandsCollection = RemoteAccess_IP_Set_Access.InitializeNetshRemoteAccessIPSetAccessData()

            .Item(1).DisplayName = "Addr assign"
            .Item(1).FullName = "Method of Assigning IP addresses to clients by the Remote Access Server."
            .Item(1).Switch = "addrassign"
            .Item(1).SyntaxPosition = 6  ' ## RA_IP_Set_ ##
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = RemoteAccess_IP_Set_AddrAssign.InitializeNetshRemoteAccessIPSetAddrAssignData()

            .Item(2).DisplayName = "Addr request"
            .Item(2).FullName = "Whether Clients can Request Their Own IP Addresses"
            .Item(2).Switch = "addrreq"
            .Item(2).SyntaxPosition = 6  ' ## RA_IP_Set_ ##
            .Item(2).Index = 2
            .Item(2).SubCommandsCollection = RemoteAccess_IP_Set_AddrRequest.InitializeNetshRemoteAccessIPSetAddrRequestData()

            .Item(3).DisplayName = "Bcast name rsl"
            .Item(3).FullName = "Broadcast Name Resolution using NetBIOS over TCP/IP."
            .Item(3).Switch = "broadcastnameresolution"
            .Item(3).SyntaxPosition = 6  ' ## RA_IP_Set_ ##
            .Item(3).Index = 3
            .Item(3).SubCommandsCollection = RemoteAccess_IP_Set_BroadcastNameResolution.InitializeNetshRemoteAccessIPSetBroadcastNameResolutionData()

            .Item(4).DisplayName = "Negotiation"
            .Item(4).FullName = "Whether IP is Negotiated for Client Remote Access Connections"
            .Item(4).Switch = "negotiation"
            .Item(4).SyntaxPosition = 6  ' ## RA_IP_Set_ ##
            .Item(4).Index = 4
            .Item(4).SubCommandsCollection = RemoteAccess_IP_Set_Negotiation.InitializeNetshRemoteAccessIPSetNegotiationData()

            ' Traced: the Preferred adapter initializer raises this global to 7 and then gives
            ' name= position 8 and its Help item position 9. If this line moved below the call at
            ' item 5, those positions would follow whatever value the global held before.
            Declarations.globalNextSyntaxPosition_ = 6

            .Item(5).DisplayName = "Preferred adapter"
            .Item(5).FullName = "Preferred Adapter for Routing and Remote Access Service."
            .Item(5).Switch = "preferredadapter"
            .Item(5).SyntaxPosition = 6  ' ## RA_IP_Set_ ##
            .Item(5).Index = 5
            ' Preferred adapter both executes on double-click and opens a child collection whose
            ' name item is not marked required.
            .Item(5).ExecuteOnDBLClick = True
            .Item(5).SubCommandsCollection = RemoteAccess_IP_Set_PreferredAdapter.InitializeNetshRemoteAccessIPSetPreferredAdapterData()

            .Item(6).DisplayName = "Help"
            .Item(6).Switch = "?"
            .Item(6).SyntaxPosition = 6  ' ## RA_IP_Set_ ##
            .Item(6).Index = 6
            .Item(6).ExecuteOnDBLClick = True

        End With
    End Function


#Region "Uninitialized"
#End Region
End Module
