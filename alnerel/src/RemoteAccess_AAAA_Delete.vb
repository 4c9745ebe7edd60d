''' <summary>
''' Lists the three "delete" targets. One is picked, and its option list opens.
''' </summary>
Module RemoteAccess_AAAA_Delete

    'Item 0 = Acct server
    'Item 1 = Auth server
    'Item 2 = Help Item

    Public Function InitializeNetshRemoteAccessAAAADeleteData() As MyCommandItemCollection

        Dim AAAADeleteCollection As New MyCommandItemCollection

        ' Upper bound 2 gives three slots, matching Count = 3. Adding an item means raising both.
        ReDim AAAADeleteCollection.Item(2)

        AAAADeleteCollection.Count = 3

        AAAADeleteCollection.ExtractDataOfSelectedItemOnly = True 'Make sure that only data associated with the selected item is extracted

        AAAADeleteCollection.CurrentlySelectedItemIndex = -1 'set the value of the currently selected item

        AAAADeleteCollection.ParentName = "Netsh RemoteAccess AAAA Delete"

        '0 (Acct server)
        AAAADeleteCollection.Item(0).DisplayName = "Acct server"
        AAAADeleteCollection.Item(0).FullName = "RADIUS Accounting Server"
        AAAADeleteCollection.Item(0).Switch = "acctserv"
        ' Position 5 is shared by all three choices, since a command holds only one of them.
        AAAADeleteCollection.Item(0).SyntaxPosition = 5
        AAAADeleteCollection.Item(0).Index = 0
        AAAADeleteCollection.Item(0).SubCommandsCollection = InitializeNetshRemoteAccessAAAADeleteAcctServerData()

        '1 (Auth server)
        AAAADeleteCollection.Item(1).DisplayName = "Auth server"
        AAAADeleteCollection.Item(1).FullName = "RADIUS Authentication Server"
        AAAADeleteCollection.Item(1).Switch = "authserv"
        AAAADeleteCollection.Item(1).SyntaxPosition = 5
        AAAADeleteCollection.Item(1).Index = 1
        ' The auth server branch has only a required name and help.
        AAAADeleteCollection.Item(1).SubCommandsCollection = InitializeNetshRemoteAccessAAAADeleteAuthServerData()

        '2 (Help Item)
        AAAADeleteCollection.Item(2).DisplayName = "Help"
        AAAADeleteCollection.Item(2).Switch = "?" 'MSDN documentation says that just "?" is a valid switch but it does not work with "netsh ras aaaa delete /?", only "netsh ras aaaa delete ?" works
        AAAADeleteCollection.Item(2).SyntaxPosition = 5
        AAAADeleteCollection.Item(2).Index = 2
        AAAADeleteCollection.Item(2).ExecuteOnDBLClick = True

        Return AAAADeleteCollection

    End Function

End Module
