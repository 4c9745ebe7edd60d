Module RemoteAccess_AAAA_Set_IPSecPolicy

    ''' <summary>
    ''' Builds the "set ipsecpolicy" options by growing the array one item at a time, so Count is
    ''' known only at the end.
    ''' </summary>
    Public Function InitializeNetshRemoteAccessAAAASetIPSecPolicyData() As MyCommandItemCollection

        Dim MyCommandItemCollectionVar As New MyCommandItemCollection
        MyCommandItemCollectionVar.ExtractDataOfSelectedItemOnly = False
        MyCommandItemCollectionVar.IsEndOfBranch = True
        MyCommandItemCollectionVar.CurrentlySelectedItemIndex = -1 'set the value of the currently selected item

        ' Reused for each item and reset before each one, so no field of an earlier item carries
        ' over.
        Dim TempMyCommandItemStruct As New MyCommandItem
        ' Starts at -1 so the first increment gives index 0.
        Dim CurrentItemIndex As Integer = -1 'only used as an index counter if dynamically adding items to MyCommandItemCollectionVar.Item array
        ' The first increment makes this 6, so psk gets 6, the key gets 7 and help gets 8.
        Dim SyntaxPositionCounter As Integer = 5 'start from 5 because the first 5 items are fixed ("netsh ras aaaa set ipsecpolicy")

        '******************************************************************************************

        TempMyCommandItemStruct = InitializeMyCommandItem() 'initialize item
        ' Index and position advance together before each item is filled.
        CurrentItemIndex += 1 : SyntaxPositionCounter += 1 'increment counter viariables
        With TempMyCommandItemStruct
            .Index = CurrentItemIndex
            .DisplayName = "Use Pre-Shared Keys"
            .Switch = "psk="
            .InputControlType = InputControlTypeEnum.ComboBox
            .ComboBoxItems = enabledDisabledCombo_
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SyntaxPositionCounter
        End With
        ' ReDim Preserve grows the array to the new upper bound and keeps the items already
        ' stored.
        ReDim Preserve MyCommandItemCollectionVar.Item(CurrentItemIndex)
        MyCommandItemCollectionVar.Item(CurrentItemIndex) = TempMyCommandItemStruct

        '******************************************************************************************

        TempMyCommandItemStruct = InitializeMyCommandItem() 'initialize item
        CurrentItemIndex += 1 : SyntaxPositionCounter += 1 'increment counter viariables
        With TempMyCommandItemStruct
            .Index = CurrentItemIndex
            .DisplayName = "Pre-Shared Key"
            .Switch = "secret="
            .DependencyPolicies = "psk=enabled^13~24" 'Enable this item only if parent item is enabled
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SyntaxPositionCounter
        End With
        ReDim Preserve MyCommandItemCollectionVar.Item(CurrentItemIndex)
        MyCommandItemCollectionVar.Item(CurrentItemIndex) = TempMyCommandItemStruct

        '******************************************************************************************

        'The Help Item
        TempMyCommandItemStruct = New MyCommandItem
        CurrentItemIndex += 1 : SyntaxPositionCounter += 1 'increment counter viariables
        With TempMyCommandItemStruct
            .Index = CurrentItemIndex
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = SyntaxPositionCounter
        End With
        ' After the help item the index is 2, so the Count set below becomes 3.
        ReDim Preserve MyCommandItemCollectionVar.Item(CurrentItemIndex)
        MyCommandItemCollectionVar.Item(CurrentItemIndex) = TempMyCommandItemStruct

        '******************************************************************************************

        'update collection count
        MyCommandItemCollectionVar.Count = CurrentItemIndex + 1

        '******************************************************************************************

        Return MyCommandItemCollectionVar

    End Function

End Module
