''' <summary>
''' Builds the end-of-branch page for setting the authentication mode: one required combo box
''' offering three switches under type=, from full authentication to none, and a help entry.
''' </summary>
Module RemoteAccess_RemoteAccess_Set_AuthMode

#Region " netsh  RemoteAccess Set AuthMode Data Functions "

    Public Function InitializeNetshRemoteAccessRemoteAccessSetAuthModeData() As MyCommandItemCollection

        Dim locMyCommandItemCollection As MyCommandItemCollection
        With locMyCommandItemCollection
            .Count = 2
            ' Slots 0 and 1 match Count = 2.
            ReDim .Item(1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh RemoteAccess Set AuthMode"

        End With

        With locMyCommandItemCollection.Item(0)

            .Index = 0
            .DisplayName = "Type"
            .Switch = "type="
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            ' Count 3 and ReDim .Item(2) size the list for the three entries written below, so
            ' keep both in step with the blocks.
            .ComboBoxItems.Count = 3
            ReDim .ComboBoxItems.Item(2)
            Dim localCounter As Integer
            ' The counter starts at 0, so the two increments place the entries in slots 0, 1 and 2
            ' in the order listed.
            localCounter = 0
            .ComboBoxItems.Item(localCounter).DisplayName = "All devices need to be authenticated"
            .ComboBoxItems.Item(localCounter).Switch = "standard"
            localCounter = localCounter + 1
            .ComboBoxItems.Item(localCounter).DisplayName = "Direct-connect devices are not authenticated"
            .ComboBoxItems.Item(localCounter).Switch = "nodcc"
            localCounter = localCounter + 1
            .ComboBoxItems.Item(localCounter).DisplayName = "Authentication is not required for any device"
            .ComboBoxItems.Item(localCounter).Switch = "bypass"
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            ' Position 7 for the input and 8 for help match the other fixed-layout pages.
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
