''' <summary>
''' Builds a five-row collection: four required, auto-quoted text rows with no switches (Server1,
''' Account1, Server2, Account2), then a /? help row. The collection starts empty and grows one slot
''' at a time with ReDim Preserve. itemIndex and itemSyntaxPositioN_ move forward together, so each
''' row's Index equals its array slot. Count is set only after the last row is stored.
''' </summary>
Module GetSID

#Region "Public Declarations"

#Region "User settings"

    Public Function InitializeGetSIDData() As MyCommandItemCollection

        Dim getDcDiagData As New MyCommandItemCollection

        With getDcDiagData

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

        End With

        Dim getsidItem As New MyCommandItem
        ' Both counters are incremented before use. As a result the first row gets index 0 and
        ' position 2, and the help row gets index 4 and position 6.
        Dim itemIndex As Integer = -1
        Dim itemSyntaxPositioN_ As Integer = 1

        'Server1
        getsidItem = InitializeMyCommandItem()
        itemIndex += 1
        itemSyntaxPositioN_ += 1
        getsidItem.Index = itemIndex
        getsidItem.DisplayName = "Server1"
        getsidItem.IsRequired = True
        getsidItem.InputControlType = InputControlTypeEnum.TextBox
        getsidItem.AutoQuote = True
        getsidItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        getsidItem.SyntaxPosition = itemSyntaxPositioN_
        ' ReDim Preserve grows the array to itemIndex + 1 slots and keeps the rows already stored;
        ' a plain ReDim would clear them.
        ReDim Preserve getDcDiagData.Item(itemIndex)
        getDcDiagData.Item(itemIndex) = getsidItem

        'Account1
        getsidItem = InitializeMyCommandItem()
        itemIndex += 1
        itemSyntaxPositioN_ += 1
        getsidItem.Index = itemIndex
        getsidItem.DisplayName = "Account1"
        getsidItem.IsRequired = True
        getsidItem.InputControlType = InputControlTypeEnum.TextBox
        getsidItem.AutoQuote = True
        getsidItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        getsidItem.SyntaxPosition = itemSyntaxPositioN_
        ReDim Preserve getDcDiagData.Item(itemIndex)
        getDcDiagData.Item(itemIndex) = getsidItem

        'Server2
        getsidItem = InitializeMyCommandItem()
        itemIndex += 1
        itemSyntaxPositioN_ += 1
        getsidItem.Index = itemIndex
        getsidItem.DisplayName = "Server2"
        getsidItem.IsRequired = True
        getsidItem.InputControlType = InputControlTypeEnum.TextBox
        getsidItem.AutoQuote = True
        getsidItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        getsidItem.SyntaxPosition = itemSyntaxPositioN_
        ReDim Preserve getDcDiagData.Item(itemIndex)
        getDcDiagData.Item(itemIndex) = getsidItem

        'Account2
        getsidItem = InitializeMyCommandItem()
        itemIndex += 1
        itemSyntaxPositioN_ += 1
        getsidItem.Index = itemIndex
        getsidItem.DisplayName = "Account2"
        getsidItem.IsRequired = True
        getsidItem.InputControlType = InputControlTypeEnum.TextBox
        getsidItem.AutoQuote = True
        getsidItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        getsidItem.SyntaxPosition = itemSyntaxPositioN_
        ReDim Preserve getDcDiagData.Item(itemIndex)
        getDcDiagData.Item(itemIndex) = getsidItem

        'Help 
        Dim helpCheckBoxCommandItem As New MyCommandItem()
        itemIndex += 1
        itemSyntaxPositioN_ += 1
        With helpCheckBoxCommandItem
            .Index = itemIndex
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = itemSyntaxPositioN_
        End With
        ReDim Preserve getDcDiagData.Item(itemIndex)
        getDcDiagData.Item(itemIndex) = helpCheckBoxCommandItem

        ' Count is taken from the last index, so 4 + 1 = 5. A new row needs no separate Count
        ' change because Count follows itemIndex.
        getDcDiagData.Count = itemIndex + 1

        Return getDcDiagData

    End Function

#End Region

#End Region

End Module
