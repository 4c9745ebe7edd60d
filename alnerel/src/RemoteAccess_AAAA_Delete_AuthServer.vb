''' <summary>
''' Builds the parameter list for deleting an authentication server, the same shape as the
''' accounting-server delete list: a required Name text box at position 6, then help at position 7.
''' Both come after the "authserv" switch at position 5 in the delete menu.
''' </summary>
Module RemoteAccess_AAAA_Delete_AuthServer

    Public Function InitializeNetshRemoteAccessAAAADeleteAuthServerData() As MyCommandItemCollection

        Dim MyCommandItemCollectionVar As New MyCommandItemCollection

        ' Count of 2 matches the slots 0 and 1 that ReDim Item(1) creates; an added entry needs
        ' both raised.
        MyCommandItemCollectionVar.Count = 2
        ReDim MyCommandItemCollectionVar.Item(1)

        MyCommandItemCollectionVar.ExtractDataOfSelectedItemOnly = False
        MyCommandItemCollectionVar.IsEndOfBranch = True
        MyCommandItemCollectionVar.CurrentlySelectedItemIndex = -1 'set the value of the currently selected item

        MyCommandItemCollectionVar.ParentName = "Netsh RemoteAccess AAAA Delete AuthServer"

        '0 (Name)
        With MyCommandItemCollectionVar.Item(0)
            .DisplayName = "Name"
            .Switch = "name="
            .Index = 0
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = 6
        End With

        '1 (Help)
        With MyCommandItemCollectionVar.Item(1)
            .Index = 1
            .DisplayName = "Help"
            ' Leaf-level help uses "/?" and fires on double-click; position 7 keeps it after Name.
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 7
        End With

        Return MyCommandItemCollectionVar

    End Function

End Module
