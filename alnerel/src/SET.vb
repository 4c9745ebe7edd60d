' Builds the menu level for netsh interface set, whose three entries are credentials, interface
' and help. The first two each carry a sub-command collection built by the set-credentials and
' set-interface functions. Calling this therefore builds the whole set branch at once.
Option Explicit On

Module Interface_set
    Public Function InitializeNetshInterfaceSetData() As MyCommandItemCollection
        Dim result As MyCommandItemCollection
        With result
            ReDim .Item(2)
            .Count = 3
            ' This flag is true here, while the leaf argument tables set it false; this level also
            ' leaves IsEndOfBranch unset.
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh Interface set"
            '1
            .Item(0).DisplayName = "Credentials"
            .Item(0).FullName = "Credentials Used to Connect an Interface"
            .Item(0).Switch = "credentials"
            .Item(0).SyntaxPosition = 4
            .Item(0).Index = 0
            .Item(0).SubCommandsCollection = InitializeNetshInterfaceSetCredentialsData()
            '2
            .Item(1).DisplayName = "Interface"
            .Item(1).FullName = "Interface Parameters"
            .Item(1).Switch = "interface"
            .Item(1).SyntaxPosition = 4
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = InitializeNetshInterfaceSetInterfaceData()
            '3
            .Item(2).DisplayName = "Help"
            .Item(2).Switch = "?"
            .Item(2).SyntaxPosition = 4
            .Item(2).Index = 2
            .Item(2).ExecuteOnDBLClick = True

        End With
        InitializeNetshInterfaceSetData = result
    End Function
End Module
