''' <summary>
''' Builds the parameter list for the "authserv" branch of the set command. Its entries, switches
''' and positions match the add command's authentication-server list item for item; only ParentName
''' differs. It has a required Name, four optional text inputs, an enabled/disabled Signature choice
''' and help, at positions 6 to 12 after the "authserv" switch at position 5. Each Index equals its
''' array slot.
''' </summary>
Module RemoteAccess_AAAA_Set_AuthServer

    Public Function InitializeNetshRemoteAccessAAAASetAuthServerData() As MyCommandItemCollection

        Dim MyCommandItemCollectionVar As New MyCommandItemCollection

        ' ReDim takes an upper bound, so Item(6) yields the seven slots that Count reports.
        MyCommandItemCollectionVar.Count = 7
        ReDim MyCommandItemCollectionVar.Item(6)

        ' This is False, unlike the set menu's True. IsEndOfBranch marks the list as a leaf, and
        ' no entry here gets a SubCommandsCollection.
        MyCommandItemCollectionVar.ExtractDataOfSelectedItemOnly = False
        MyCommandItemCollectionVar.IsEndOfBranch = True
        MyCommandItemCollectionVar.CurrentlySelectedItemIndex = -1 'set the value of the currently selected item

        MyCommandItemCollectionVar.ParentName = "Netsh RemoteAccess AAAA Set AuthServer"

        '0 (Name/Required)
        With MyCommandItemCollectionVar.Item(0)
            .DisplayName = "Name"
            .Switch = "name="
            .Index = 0
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .AutoQuote = True
            ' Name is the only required entry in this list.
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
            ' Shared Secret through Timeout repeat one flag set and differ only in switch, Index
            ' and SyntaxPosition.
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
            ' Signature shares the enabledDisabledCombo_ list used by the add list and by Messages
            ' in the accounting-server list.
            .ComboBoxItems = enabledDisabledCombo_
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 11
        End With

        '6 (Help)
        With MyCommandItemCollectionVar.Item(6)
            .Index = 6
            .DisplayName = "Help"
            ' Leaf help uses "/?", not the bare "?" of the set menu; position 12 keeps it last.
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 12
        End With

        Return MyCommandItemCollectionVar

    End Function

End Module
