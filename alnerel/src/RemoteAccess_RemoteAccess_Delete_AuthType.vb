''' <summary>
''' Builds the end-of-branch page for removing an authentication type: one required combo box
''' offering six protocol switches under type=, and a help entry at the next syntax position.
''' </summary>
Module RemoteAccess_RemoteAccess_Delete_AuthType

#Region " netsh  RemoteAccess Delete AuthType Data Functions "

    Public Function InitializeNetshRemoteAccessRemoteAccessDeleteAuthTypeData() As MyCommandItemCollection

        Dim locMyCommandItemCollection As MyCommandItemCollection
        With locMyCommandItemCollection
            .Count = 2
            ' ReDim .Item(1) gives slots 0 and 1, matching Count = 2.
            ReDim .Item(1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh RemoteAccess Delete AuthType"

        End With

        With locMyCommandItemCollection.Item(0)

            .Index = 0
            .DisplayName = "Type"
            .Switch = "type="
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            Dim localCounter As Integer
            ' Count 6 and ReDim .Item(5) both size the list for six entries, so adding a protocol
            ' means raising both.
            .ComboBoxItems.Count = 6
            ReDim .ComboBoxItems.Item(5)

            ' Starting at -1 and incrementing before each entry yields slots 0 through 5. Every
            ' block follows the same pattern, so a new block can be appended without renumbering.
            localCounter = -1
            localCounter = localCounter + 1
            .ComboBoxItems.Item(localCounter).DisplayName = "PAP"
            .ComboBoxItems.Item(localCounter).Switch = "pap"

            localCounter = localCounter + 1
            .ComboBoxItems.Item(localCounter).DisplayName = "SPAP"
            .ComboBoxItems.Item(localCounter).Switch = "spap"

            localCounter = localCounter + 1
            .ComboBoxItems.Item(localCounter).DisplayName = "MD5CHAP"
            .ComboBoxItems.Item(localCounter).Switch = "md5chap"

            localCounter = localCounter + 1
            .ComboBoxItems.Item(localCounter).DisplayName = "MSCHAP"
            .ComboBoxItems.Item(localCounter).Switch = "mschap"

            localCounter = localCounter + 1
            .ComboBoxItems.Item(localCounter).DisplayName = "MSCHAPv2"
            .ComboBoxItems.Item(localCounter).Switch = "mschapv2"

            localCounter = localCounter + 1
            ' The sixth increment lands on 5, the last slot the ReDim provided, so a seventh block
            ' would run past the array.
            .ComboBoxItems.Item(localCounter).DisplayName = "EAP"
            .ComboBoxItems.Item(localCounter).Switch = "eap"

            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            ' Syntax positions 7 and then 8 come after the 6 used by the parent Delete menu entry.
            .SyntaxPosition = 7

        End With

        With locMyCommandItemCollection.Item(1)

            .Index = 1
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 8

        End With

        Return locMyCommandItemCollection


    End Function

#End Region

End Module
