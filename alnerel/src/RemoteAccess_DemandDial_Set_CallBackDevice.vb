''' <summary>
''' Builds the field list for one command form: a required, auto-quoted name= text field, a
''' required, auto-quoted number= text field, and a trailing help entry switched by ?. Items are
''' appended in order, each with the next zero-based Index and the next syntax position, and the
''' array grows one slot per item.
''' </summary>
Module RemoteAccess_DemandDial_Set_CallBackDevice

    Public Function InitializeNetshRemoteAccessDemandDialSetCallBackDeviceData() As MyCommandItemCollection
        Dim item As MyCommandItem
        Dim collection As MyCommandItemCollection
        collection.ExtractDataOfSelectedItemOnly = False
        collection.IsEndOfBranch = True
        collection.CurrentlySelectedItemIndex = -1
        item = New MyCommandItem
        Dim itemIndex As Int32 = -1
        ' The shared counter moves by one per call, while the local copy moves once per item; if
        ' the counter held 10 beforehand, it ends at 11 and the three items get positions 12, 13
        ' and 14.
        globalNextSyntaxPosition_ += 1
        Dim syntaxPosition As Int32 = globalNextSyntaxPosition_

        item = InitializeMyCommandItem()
        itemIndex += 1
        syntaxPosition += 1
        item.Index = itemIndex
        item.DisplayName = "Name"
        item.Switch = "name="
        item.InputControlType = InputControlTypeEnum.TextBox
        item.IsRequired = True
        item.AutoQuote = True
        item.ConcatenateTextValueToPrevText = True
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        ' ReDim Preserve grows the array to itemIndex plus one slots and keeps the entries already
        ' stored.
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item

        item = InitializeMyCommandItem()
        itemIndex += 1
        syntaxPosition += 1
        item.Index = itemIndex
        item.DisplayName = "Phone Number"
        item.Switch = "number="
        item.InputControlType = InputControlTypeEnum.TextBox
        item.IsRequired = True
        item.AutoQuote = True
        item.ConcatenateTextValueToPrevText = True
        item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        item.SyntaxPosition = syntaxPosition
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = item

        Dim helpItem As MyCommandItem
        helpItem = New MyCommandItem
        itemIndex += 1
        syntaxPosition += 1
        helpItem.Index = itemIndex
        helpItem.DisplayName = "Help"
        helpItem.Switch = "?"
        helpItem.ExecuteOnDBLClick = True
        helpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        helpItem.IsHelpItem = True
        helpItem.SyntaxPosition = syntaxPosition
        ReDim Preserve collection.Item(itemIndex)
        collection.Item(itemIndex) = helpItem

        ' Count is the last index plus one, three here, which matches the array length.
        collection.Count = itemIndex + 1
        Return collection
    End Function

End Module
