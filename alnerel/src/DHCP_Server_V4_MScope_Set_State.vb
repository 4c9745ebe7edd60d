''' <summary>
''' Builds the fields for setting a multicast scope's state: target server, a required target
''' multicast scope, a "value" combo box and a help item, stored at slots 0 to 3. The combo box
''' holds two labelled choices paired with the values "0" and "1".
''' </summary>
Module DHCP_Server_V4_MScope_Set_State
    Friend Function InitializeNetshDHCPServerV4MScopeSetStateData() As MyCommandItemCollection
        Dim CollectionToInitialize As New MyCommandItemCollection

        CollectionToInitialize.ExtractDataOfSelectedItemOnly = False

        CollectionToInitialize.IsEndOfBranch = True

        CollectionToInitialize.CurrentlySelectedItemIndex = -1
        Dim thisItem As New MyCommandItem


        Dim currentIndex As Integer = -1
        Dim localSyntaxPosition As Integer = 7

        '--------------------------------------------------------------------------------------
        'local items
        '--------------------------------------------------------------------------------------
        'Target Server
        thisItem = InitializeMyCommandItem()
        currentIndex += 1
        localSyntaxPosition += 1
        thisItem.Index = currentIndex
        thisItem.DisplayName = "target server"
        thisItem.SharedValuesGroupIndex = 9
        thisItem.InputControlType = InputControlTypeEnum.TextBox
        thisItem.AutoQuote = True
        thisItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        thisItem.SyntaxPosition = 4
        ReDim Preserve CollectionToInitialize.Item(currentIndex)
        CollectionToInitialize.Item(currentIndex) = thisItem

        'target multicast scope
        thisItem = InitializeMyCommandItem()
        currentIndex += 1
        localSyntaxPosition += 1
        thisItem.Index = currentIndex
        thisItem.DisplayName = "target multicast scope"
        thisItem.SharedValuesGroupIndex = 78
        thisItem.InputControlType = InputControlTypeEnum.TextBox
        thisItem.IsRequired = True
        thisItem.AutoQuote = True
        thisItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        thisItem.SyntaxPosition = 7
        ReDim Preserve CollectionToInitialize.Item(currentIndex)
        CollectionToInitialize.Item(currentIndex) = thisItem

        thisItem = InitializeMyCommandItem()
        currentIndex += 1
        localSyntaxPosition += 1
        thisItem.Index = currentIndex
        thisItem.DisplayName = "value"
        ' Unlike the other fields, this one uses a combo box and is not marked IsRequired.
        thisItem.InputControlType = InputControlTypeEnum.ComboBox
        thisItem.AutoQuote = True


        ' Called once with True, True before any choice is added. Each SetComboBoxData call below
        ' then takes its position argument from IncrementComboIndex(False, False), in the order
        ' the calls are written.
        IncrementComboIndex(True, True)
        ' The first argument is the label shown, and the second is the value paired with it. This
        ' choice pairs with "0" and the next with "1".
        SetComboBoxData(thisItem.ComboBoxItems, "De-activate the current Multicast scope", "0", _
            IncrementComboIndex(False, False))

        SetComboBoxData(thisItem.ComboBoxItems, "Activate the current Multicast scope", "1", _
            IncrementComboIndex(False, False))


        thisItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' By this point the counter has been raised three times from 7, so this field takes
        ' position 10 and help takes 11.
        thisItem.SyntaxPosition = localSyntaxPosition
        ReDim Preserve CollectionToInitialize.Item(currentIndex)
        CollectionToInitialize.Item(currentIndex) = thisItem


        '--------------------------------------------------------------------------------------
        'Help item
        '--------------------------------------------------------------------------------------
        thisItem = New MyCommandItem

        currentIndex += 1
        localSyntaxPosition += 1
        thisItem.Index = currentIndex
        thisItem.DisplayName = "Help"
        thisItem.Switch = "?"
        thisItem.ExecuteOnDBLClick = True
        thisItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        thisItem.IsHelpItem = True
        thisItem.SyntaxPosition = localSyntaxPosition

        ReDim Preserve CollectionToInitialize.Item(currentIndex)
        CollectionToInitialize.Item(currentIndex) = thisItem

        ' currentIndex ends at 3, so Count is 4.
        CollectionToInitialize.Count = currentIndex + 1


        Return CollectionToInitialize
    End Function

End Module
