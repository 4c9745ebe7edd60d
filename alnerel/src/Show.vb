' Builds the menu level for netsh interface show, with credentials, interface and help entries.
' The first two carry sub-command collections, which the show-credentials and show-interface
' functions build while this runs.
Option Explicit On
Module Interface_Show
    Public Function InitializeNetshInterfaceShowData() As MyCommandItemCollection
        Dim result As MyCommandItemCollection
        With result
            ReDim .Item(2)
            .Count = 3
            ' As on the set level, this flag is true and IsEndOfBranch is left unset, unlike in
            ' the leaf tables.
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh Interface show"
            '1
            .Item(0).DisplayName = "Credentials"
            .Item(0).FullName = "Credentials Used to Connect an Interface"
            .Item(0).Switch = "credentials"
            .Item(0).SyntaxPosition = 4
            .Item(0).Index = 0
            .Item(0).SubCommandsCollection = InitializeNetshInterfaceShowCredentialsData()
            '2
            .Item(1).DisplayName = "Interface"
            .Item(1).FullName = "Interface Parameters"
            .Item(1).Switch = "interface"
            .Item(1).SyntaxPosition = 4
            .Item(1).Index = 1
            ' Unlike the interface entry on the set level, this one also sets ExecuteOnDBLClick
            ' alongside its sub-command collection.
            .Item(1).ExecuteOnDBLClick = True
            .Item(1).SubCommandsCollection = InitializeNetshInterfaceShowInterfaceData()
            '3
            .Item(2).DisplayName = "Help"
            .Item(2).Switch = "?"
            .Item(2).SyntaxPosition = 4
            .Item(2).Index = 2
            .Item(2).ExecuteOnDBLClick = True


        End With
        InitializeNetshInterfaceShowData = result
    End Function
End Module
