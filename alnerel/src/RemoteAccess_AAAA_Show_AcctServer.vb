''' <summary>
''' Builds the two-entry parameter list for showing accounting servers: an auto-quoted Name text box
''' at position 6 and a help entry at position 7.
''' </summary>
Module RemoteAccess_AAAA_Show_AcctServer

    Public Function InitializeNetshRemoteAccessAAAAShowAcctServerData() As MyCommandItemCollection

        Dim MyCommandItemCollectionVar As New MyCommandItemCollection

        ' ReDim Item(1) creates slots 0 and 1 to match the Count of 2; the two must move together.
        MyCommandItemCollectionVar.Count = 2
        ReDim MyCommandItemCollectionVar.Item(1)

        MyCommandItemCollectionVar.ExtractDataOfSelectedItemOnly = False
        MyCommandItemCollectionVar.IsEndOfBranch = True
        MyCommandItemCollectionVar.CurrentlySelectedItemIndex = -1 'set the value of the currently selected item

        MyCommandItemCollectionVar.ParentName = "Netsh RemoteAccess AAAA Show AcctServer"

        '0 (Name)
        With MyCommandItemCollectionVar.Item(0)
            .DisplayName = "Name"
            .Switch = "name="
            .Index = 0
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Name is not flagged required here, unlike the Name entries in the delete lists.
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = 6
        End With

        '1 (Help)
        With MyCommandItemCollectionVar.Item(1)
            .Index = 1
            .DisplayName = "Help"
            ' Leaf help uses "/?" and fires on double-click; position 7 keeps it after Name.
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 7
        End With

        Return MyCommandItemCollectionVar

    End Function

End Module
