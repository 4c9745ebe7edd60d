''' <summary>
''' Builds the parameter list for the "acco" branch of the set command: one required Provider choice
''' at position 6, then a help entry at position 7. The provider choices are built locally. Each one
''' pairs a display label with its lowercase Switch text. This list offers "None" as a third option,
''' which the authentication provider list does not.
''' </summary>
Module RemoteAccess_AAAA_Set_AccoProvider

    Public Function InitializeNetshRemoteAccessAAAASetAccoProviderData() As MyCommandItemCollection

        Dim MyCommandItemCollectionVar As New MyCommandItemCollection

        ' ReDim Item(1) yields the two slots that Count declares.
        MyCommandItemCollectionVar.Count = 2
        ReDim MyCommandItemCollectionVar.Item(1)

        MyCommandItemCollectionVar.ExtractDataOfSelectedItemOnly = False
        MyCommandItemCollectionVar.IsEndOfBranch = True
        MyCommandItemCollectionVar.CurrentlySelectedItemIndex = -1 'set the value of the currently selected item

        MyCommandItemCollectionVar.ParentName = "Netsh RemoteAccess AAAA Set Acco"

        '0 (Provider/Required)
        With MyCommandItemCollectionVar.Item(0)
            .Index = 0
            .DisplayName = "Provider"
            .Switch = "provider="
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            .IsRequired = True
            ' The combo list's Count of 3 matches ReDim Item(2), which creates slots 0 to 2;
            ' adding a provider means raising both and filling the new slot.
            .ComboBoxItems.Count = 3
            ReDim .ComboBoxItems.Item(2)
            'combo box item 0
            .ComboBoxItems.Item(0).DisplayName = "Windows" : .ComboBoxItems.Item(0).Switch = "windows"
            'combo box item 1
            .ComboBoxItems.Item(1).DisplayName = "Radius" : .ComboBoxItems.Item(1).Switch = "radius"
            'combo box item 2
            .ComboBoxItems.Item(2).DisplayName = "None" : .ComboBoxItems.Item(2).Switch = "none"
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 6
        End With

        '1 (Help)
        With MyCommandItemCollectionVar.Item(1)
            .Index = 1
            .DisplayName = "Help"
            ' Help sits one position after Provider and uses "/?" like the other leaf lists.
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 7
        End With

        Return MyCommandItemCollectionVar

    End Function

End Module
