''' <summary>
''' Builds the two-entry parameter list for deleting an accounting server: a required, auto-quoted
''' Name text box at position 6, then a help entry at position 7. Both follow the "acctserv" switch,
''' which the delete menu places at position 5.
''' </summary>
Module RemoteAccess_AAAA_Delete_AcctServer

    Public Function InitializeNetshRemoteAccessAAAADeleteAcctServerData() As MyCommandItemCollection

        Dim MyCommandItemCollectionVar As New MyCommandItemCollection

        ' ReDim Item(1) gives slots 0 and 1, matching the Count of 2; change the two together.
        MyCommandItemCollectionVar.Count = 2
        ReDim MyCommandItemCollectionVar.Item(1)

        MyCommandItemCollectionVar.ExtractDataOfSelectedItemOnly = False
        MyCommandItemCollectionVar.IsEndOfBranch = True
        MyCommandItemCollectionVar.CurrentlySelectedItemIndex = -1 'set the value of the currently selected item

        MyCommandItemCollectionVar.ParentName = "Netsh RemoteAccess AAAA Delete AcctServer"

        '0 (Name)
        With MyCommandItemCollectionVar.Item(0)
            .DisplayName = "Name"
            .Switch = "name="
            .Index = 0
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            ' Name is required here, unlike the Name entry in the show accounting-server list,
            ' which leaves it unflagged.
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = 6
        End With

        '1 (Help)
        With MyCommandItemCollectionVar.Item(1)
            .Index = 1
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 7
        End With

        Return MyCommandItemCollectionVar

    End Function

End Module
