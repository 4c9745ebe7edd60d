''' <summary>
''' Builds the parameter list for the "authserv" branch of the add command. It has seven entries:
''' six value inputs, then a help entry. Each entry carries its switch text, input control,
''' background colour and a SyntaxPosition that fixes its order in the assembled command. Positions
''' run from 6 to 12, picking up after position 5, which the add menu gives to the "authserv" switch
''' itself. Each entry's Index equals its array slot.
''' </summary>
Module RemoteAccess_AAAA_Add_AuthServer

    Public Function InitializeNetshRemoteAccessAAAAAddAuthServerData() As MyCommandItemCollection

        Dim MyCommandItemCollectionVar As New MyCommandItemCollection

        ' Count has to agree with the array: ReDim takes an upper bound, so Item(6) makes slots 0
        ' to 6, the seven entries Count reports. Adding an entry means raising both.
        MyCommandItemCollectionVar.Count = 7
        ReDim MyCommandItemCollectionVar.Item(6)

        ' The add menu sets this True, but this list sets it False. IsEndOfBranch marks the list
        ' as a leaf, and none of its entries gets a SubCommandsCollection.
        MyCommandItemCollectionVar.ExtractDataOfSelectedItemOnly = False
        MyCommandItemCollectionVar.IsEndOfBranch = True
        MyCommandItemCollectionVar.CurrentlySelectedItemIndex = -1 'set the value of the currently selected item

        MyCommandItemCollectionVar.ParentName = "Netsh RemoteAccess AAAA Add AuthServer"

        '0 (Name/Required)
        With MyCommandItemCollectionVar.Item(0)
            .DisplayName = "Name"
            .Switch = "name="
            .Index = 0
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            ' Name is the only entry flagged required; the secret, score, port, timeout and
            ' signature entries are not.
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = 6
        End With

        '1 (Shared Secret)
        With MyCommandItemCollectionVar.Item(1)
            .DisplayName = "Shared Secret"
            .Switch = "secret="
            .Index = 1
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .ConcatenateTextValueToPrevText = True
            .AutoQuote = True
            .SyntaxPosition = 7
        End With

        '2 (Initial Score)
        With MyCommandItemCollectionVar.Item(2)
            .DisplayName = "Initial Score"
            .Switch = "init-score="
            .Index = 2
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .ConcatenateTextValueToPrevText = True
            .AutoQuote = True
            .SyntaxPosition = 8
        End With

        '3 (Port)
        With MyCommandItemCollectionVar.Item(3)
            .DisplayName = "Port"
            .Switch = "port="
            .Index = 3
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .ConcatenateTextValueToPrevText = True
            .AutoQuote = True
            .SyntaxPosition = 9
        End With

        '4 (Timeout)
        With MyCommandItemCollectionVar.Item(4)
            .DisplayName = "Timeout"
            .Switch = "timeout="
            .Index = 4
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .ConcatenateTextValueToPrevText = True
            .AutoQuote = True
            .SyntaxPosition = 10
        End With

        '5 (Signature)
        With MyCommandItemCollectionVar.Item(5)
            .Index = 5
            .DisplayName = "Signature"
            .Switch = "signature="
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            ' Signature takes its choices from the shared enabledDisabledCombo_ list instead of
            ' building them here.
            .ComboBoxItems = enabledDisabledCombo_
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 11
        End With

        '6 (Help)
        With MyCommandItemCollectionVar.Item(6)
            .Index = 6
            .DisplayName = "Help"
            ' Help in a leaf list uses "/?", whereas the add menu's own help entry uses a bare
            ' "?". This entry has no input control and runs on double-click; position 12 keeps it
            ' last.
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 12
        End With

        Return MyCommandItemCollectionVar

    End Function

End Module
