''' <summary>
''' Lists the five "set" targets and help. Only the selected target's options reach the command.
''' </summary>
Module RemoteAccess_AAAA_Set

    'Item 0 = Accounting
    'Item 1 = Acct server
    'Item 2 = Authentication
    'Item 3 = Auth server
    'Item 4 = IPSec policy
    'Item 5 = Help Item

    Public Function InitializeNetshRemoteAccessAAAASetData() As MyCommandItemCollection

        Dim AAAASetCollection As New MyCommandItemCollection

        ' Upper bound 5 gives six slots, indices 0 to 5, which Count = 6 must match.
        ReDim AAAASetCollection.Item(5)

        AAAASetCollection.Count = 6

        AAAASetCollection.ExtractDataOfSelectedItemOnly = True 'Make sure that only data associated with the selected item is extracted

        AAAASetCollection.CurrentlySelectedItemIndex = -1 'set the value of the currently selected item

        AAAASetCollection.ParentName = "Netsh RemoteAccess AAAA Set"

        '0 (Accounting)
        AAAASetCollection.Item(0).DisplayName = "Accounting"
        AAAASetCollection.Item(0).FullName = "Accounting Provider"
        AAAASetCollection.Item(0).Switch = "acco"
        ' Each target takes position 5, right after "set", and only one is chosen per command.
        AAAASetCollection.Item(0).SyntaxPosition = 5
        ' Index matches the slot number for every item in this list.
        AAAASetCollection.Item(0).Index = 0
        AAAASetCollection.Item(0).SubCommandsCollection = InitializeNetshRemoteAccessAAAASetAccoProviderData()

        '1 (Acct server)
        AAAASetCollection.Item(1).DisplayName = "Acct server"
        AAAASetCollection.Item(1).FullName = "Accounting Server Properties"
        AAAASetCollection.Item(1).Switch = "acctserv"
        AAAASetCollection.Item(1).SyntaxPosition = 5
        AAAASetCollection.Item(1).Index = 1
        AAAASetCollection.Item(1).SubCommandsCollection = InitializeNetshRemoteAccessAAAASetAcctServerData()

        '2 (Authentication)
        AAAASetCollection.Item(2).DisplayName = "Authentication"
        AAAASetCollection.Item(2).FullName = "Authentication Provider"
        AAAASetCollection.Item(2).Switch = "authe"
        AAAASetCollection.Item(2).SyntaxPosition = 5
        AAAASetCollection.Item(2).Index = 2
        ' The authentication provider list offers Windows and Radius. The accounting list also
        ' offers None.
        AAAASetCollection.Item(2).SubCommandsCollection = InitializeNetshRemoteAccessAAAASetAuthProviderData()

        '3 (Auth server)
        AAAASetCollection.Item(3).DisplayName = "Auth server"
        AAAASetCollection.Item(3).FullName = "Authentication Server Properties"
        AAAASetCollection.Item(3).Switch = "authserv"
        AAAASetCollection.Item(3).SyntaxPosition = 5
        AAAASetCollection.Item(3).Index = 3
        AAAASetCollection.Item(3).SubCommandsCollection = InitializeNetshRemoteAccessAAAASetAuthServerData()

        '4 (IPSec policy)
        AAAASetCollection.Item(4).DisplayName = "IPSec policy"
        AAAASetCollection.Item(4).FullName = "IPSecurity Policy for L2TP Connection"
        AAAASetCollection.Item(4).Switch = "ipsecpolicy"
        AAAASetCollection.Item(4).SyntaxPosition = 5
        AAAASetCollection.Item(4).Index = 4
        ' Unlike the other targets, this branch builds its items one at a time and sets Count at
        ' the end.
        AAAASetCollection.Item(4).SubCommandsCollection = InitializeNetshRemoteAccessAAAASetIPSecPolicyData()

        '5 (Help Item)
        AAAASetCollection.Item(5).DisplayName = "Help"
        AAAASetCollection.Item(5).Switch = "?" 'MSDN documentation says that just "?" is a valid switch but it does not work with "netsh ras aaaa set /?", only "netsh ras aaaa set ?" works
        AAAASetCollection.Item(5).SyntaxPosition = 5
        AAAASetCollection.Item(5).Index = 5
        AAAASetCollection.Item(5).ExecuteOnDBLClick = True

        Return AAAASetCollection

    End Function

End Module
