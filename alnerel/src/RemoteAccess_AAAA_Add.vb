''' <summary>
''' Lists the three "add" targets. The user picks one, and that opens its own option list.
''' </summary>
Module RemoteAccess_AAAA_Add

    'Item 0 = Acct server
    'Item 1 = Auth server
    'Item 2 = Help Item

    Public Function InitializeNetshRemoteAccessAAAAAddData() As MyCommandItemCollection

        Dim AAAAAddCollection As New MyCommandItemCollection

        ' Upper bound 2 gives three slots, and Count below must stay equal to that.
        ReDim AAAAAddCollection.Item(2)

        AAAAAddCollection.Count = 3

        AAAAAddCollection.ExtractDataOfSelectedItemOnly = True 'Make sure that only data associated with the selected item is extracted

        AAAAAddCollection.CurrentlySelectedItemIndex = -1 'set the value of the currently selected item

        AAAAAddCollection.ParentName = "Netsh RemoteAccess AAAA Add"

        '0 (Acct server)
        AAAAAddCollection.Item(0).DisplayName = "Acct server"
        AAAAAddCollection.Item(0).FullName = "RADIUS Accounting Server"
        AAAAAddCollection.Item(0).Switch = "acctserv"
        ' All choices share position 5 because a command uses only one of them.
        AAAAAddCollection.Item(0).SyntaxPosition = 5
        AAAAAddCollection.Item(0).Index = 0
        ' Selecting this item brings up the options built for "add acctserv".
        AAAAAddCollection.Item(0).SubCommandsCollection = InitializeNetshRemoteAccessAAAAAddAcctServerData()

        '1 (Auth server)
        AAAAAddCollection.Item(1).DisplayName = "Auth server"
        AAAAAddCollection.Item(1).FullName = "RADIUS Authentication Server"
        AAAAAddCollection.Item(1).Switch = "authserv"
        AAAAAddCollection.Item(1).SyntaxPosition = 5
        AAAAAddCollection.Item(1).Index = 1
        AAAAAddCollection.Item(1).SubCommandsCollection = InitializeNetshRemoteAccessAAAAAddAuthServerData()

        '2 (Help Item)
        AAAAAddCollection.Item(2).DisplayName = "Help"
        AAAAAddCollection.Item(2).Switch = "?" 'MSDN documentation says that just "?" is a valid switch but it does not work with "netsh ras aaaa add /?", only "netsh ras aaaa add ?" works
        AAAAAddCollection.Item(2).SyntaxPosition = 5
        AAAAAddCollection.Item(2).Index = 2
        AAAAAddCollection.Item(2).ExecuteOnDBLClick = True

        Return AAAAAddCollection

    End Function

End Module
