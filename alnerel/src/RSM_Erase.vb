''' <summary>
''' Builds and returns a six-entry MyCommandItemCollection for an erase command: two media
''' identifier rows, a timeout, a priority choice, a GUID-only checkbox and a help entry. Entries
''' are stored one at a time into an Item array grown by ReDim Preserve. Index runs from 0 to 5 and
''' SyntaxPosition from 3 to 8 in the order written, and Count is set from the final counter.
''' </summary>
Module RSM_Erase
    Public Function InitializeRSMEraseData() As MyCommandItemCollection

        Dim localCommandItemCollection As New MyCommandItemCollection

        localCommandItemCollection.ExtractDataOfSelectedItemOnly = False
        localCommandItemCollection.IsEndOfBranch = True
        localCommandItemCollection.CurrentlySelectedItemIndex = -1

        Dim localMyCommandItem As New MyCommandItem
        Dim localCounter As Integer = -1

        Dim localSyntaxPosition As Integer = 2

        localMyCommandItem = InitializeMyCommandItem()

        localCounter += 1
        localSyntaxPosition += 1

        localMyCommandItem.Index = localCounter
        localMyCommandItem.DisplayName = "Physical Media ID (Friendly Name)"
        localMyCommandItem.Switch = "/pf"
        ' Both media identifier rows are marked IsRequired, and each names the other's switch in
        ' ExclusiveList: /pg- here and /pf- on the GUID row. The pair is linked in both
        ' directions, so changing one switch means updating the other row's list.
        localMyCommandItem.ExclusiveList = "/pg-"
        localMyCommandItem.IsRequired = True
        localMyCommandItem.InputControlType = InputControlTypeEnum.TextBox 'text
        localMyCommandItem.ConcatenateTextValueToPrevText = True
        localMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = localSyntaxPosition

        ReDim Preserve localCommandItemCollection.Item(localCounter)
        localCommandItemCollection.Item(localCounter) = localMyCommandItem


        localMyCommandItem = InitializeMyCommandItem()

        localCounter += 1
        localSyntaxPosition += 1

        localMyCommandItem.Index = localCounter
        localMyCommandItem.DisplayName = "Physical Media ID (GUID)"
        localMyCommandItem.ExclusiveList = "/pf-"
        localMyCommandItem.Switch = "/pg"
        localMyCommandItem.IsRequired = True
        localMyCommandItem.InputControlType = InputControlTypeEnum.TextBox 'text
        localMyCommandItem.ConcatenateTextValueToPrevText = True
        localMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = localSyntaxPosition

        ReDim Preserve localCommandItemCollection.Item(localCounter)
        localCommandItemCollection.Item(localCounter) = localMyCommandItem


        localMyCommandItem = InitializeMyCommandItem()

        localCounter += 1
        localSyntaxPosition += 1

        localMyCommandItem.Index = localCounter
        ' Timeout and priority are optional: neither sets IsRequired or any exclusivity field, and
        ' both share group 2 colouring with the checkbox.
        localMyCommandItem.DisplayName = "Timeout (milliseconds)"
        localMyCommandItem.Switch = "/t"
        localMyCommandItem.InputControlType = InputControlTypeEnum.TextBox 'text
        localMyCommandItem.ConcatenateTextValueToPrevText = True
        localMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = localSyntaxPosition

        ReDim Preserve localCommandItemCollection.Item(localCounter)
        localCommandItemCollection.Item(localCounter) = localMyCommandItem


        localMyCommandItem = InitializeMyCommandItem()

        localCounter += 1
        localSyntaxPosition += 1

        localMyCommandItem.Index = localCounter
        localMyCommandItem.DisplayName = "Priority"
        localMyCommandItem.Switch = "/r"
        localMyCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox 'combobox
        ' Upper bound 4 gives five elements, indices 0 to 4 from Highest to Lowest, which matches
        ' Count 4 + 1 = 5. Each choice's Switch is the lower-case form of its DisplayName.
        localMyCommandItem.ComboBoxItems.Item = New MyComboBoxItemStruct(4) {}
        localMyCommandItem.ComboBoxItems.Count = 4 + 1
        localMyCommandItem.ComboBoxItems.Item(0).DisplayName = "Highest"
        localMyCommandItem.ComboBoxItems.Item(0).Switch = "highest"
        localMyCommandItem.ComboBoxItems.Item(1).DisplayName = "High"
        localMyCommandItem.ComboBoxItems.Item(1).Switch = "high"
        localMyCommandItem.ComboBoxItems.Item(2).DisplayName = "Normal"
        localMyCommandItem.ComboBoxItems.Item(2).Switch = "normal"
        localMyCommandItem.ComboBoxItems.Item(3).DisplayName = "Low"
        localMyCommandItem.ComboBoxItems.Item(3).Switch = "low"
        localMyCommandItem.ComboBoxItems.Item(4).DisplayName = "Lowest"
        localMyCommandItem.ComboBoxItems.Item(4).Switch = "lowest"
        localMyCommandItem.ConcatenateTextValueToPrevText = True
        localMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = localSyntaxPosition

        ReDim Preserve localCommandItemCollection.Item(localCounter)
        localCommandItemCollection.Item(localCounter) = localMyCommandItem


        localMyCommandItem = InitializeMyCommandItem()

        localCounter += 1
        localSyntaxPosition += 1

        localMyCommandItem.Index = localCounter
        localMyCommandItem.DisplayName = "Display Only GUIDs"
        localMyCommandItem.Switch = "/b"
        ' The checkbox row does not set ConcatenateTextValueToPrevText, unlike the text and combo
        ' rows above it.
        localMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox 'checkbox
        localMyCommandItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        localMyCommandItem.SyntaxPosition = localSyntaxPosition

        ReDim Preserve localCommandItemCollection.Item(localCounter)
        localCommandItemCollection.Item(localCounter) = localMyCommandItem


        ' Help is built with New instead of InitializeMyCommandItem, so only the fields below and
        ' MyCommandItem's defaults apply. With six entries it lands at Index 5 and SyntaxPosition
        ' 8.
        Dim myHelpRSMCommandItem As New MyCommandItem

        localCounter += 1
        localSyntaxPosition += 1

        myHelpRSMCommandItem.Index = localCounter
        myHelpRSMCommandItem.DisplayName = "Help"
        myHelpRSMCommandItem.Switch = "/?"
        myHelpRSMCommandItem.ExecuteOnDBLClick = True
        myHelpRSMCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        myHelpRSMCommandItem.IsHelpItem = True
        myHelpRSMCommandItem.SyntaxPosition = localSyntaxPosition

        ReDim Preserve localCommandItemCollection.Item(localCounter)
        localCommandItemCollection.Item(localCounter) = myHelpRSMCommandItem


        ' localCounter ends at 5, so Count becomes 6, the length of the Item array.
        localCommandItemCollection.Count = localCounter + 1


        Return localCommandItemCollection
    End Function

End Module
