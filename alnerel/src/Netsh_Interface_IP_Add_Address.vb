''' <summary>
''' Builds the option list for a netsh address-adding command as twelve entries. The shared
''' interface-name entry comes first, then IP address, subnet mask, type, gateway, gateway metric,
''' two lifetimes, sub-interface, store, skip-as-source, and help last. Each entry goes into the
''' next slot of the returned collection's Item array, with Index equal to the slot and
''' SyntaxPosition rising by one from 6, so the block order sets both. Choice entries use a
''' text-and-combo box whose combo array is sized before IncrementComboIndex places each label and
''' switch. Of the entries built here, only the IP address sets IsRequired.
''' </summary>
Module Netsh_Interface_IP_Add_Address
#Region "Netsh Interface IP Add Address"

    Public Function InitializeNetshInterfaceIPAddAddressData() As MyCommandItemCollection
        Dim tempItem As New MyCommandItem
        ' The function name acts as the result variable, so everything the With block sets ends up
        ' in the returned collection.
        InitializeNetshInterfaceIPAddAddressData = New MyCommandItemCollection
        With InitializeNetshInterfaceIPAddAddressData
            'Used to populate an collection, so you can have multiple objects of the same type displayed in the options area.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            ' arrItemCount starts at -1 and syntaxPos at 5, so the first increments give index 0
            ' and position 6. After the twelfth entry they reach 11 and 17.
            Dim arrItemCount As Integer = -1
            Dim syntaxPos As Integer = 5

            arrItemCount = arrItemCount + 1
            syntaxPos = syntaxPos + 1
            ' The array has to grow before the assignment, because writing to .Item(arrItemCount)
            ' past the current upper bound would raise an index-out-of-range error.
            ReDim Preserve .Item(arrItemCount)
            .Item(arrItemCount) = _Netsh_InterfaceName_Shared_Switch.InitializeNesthInterfaceNameSharedSwitchData()
            ' Whatever Index and SyntaxPosition the shared initializer gave this entry are
            ' replaced, so it takes slot 0 and position 6 in this list.
            .Item(arrItemCount).Index = arrItemCount
            .Item(arrItemCount).SyntaxPosition = syntaxPos


            tempItem = InitializeMyCommandItem()
            arrItemCount = arrItemCount + 1
            syntaxPos = syntaxPos + 1
            tempItem.DisplayName = "IP Address"
            tempItem.Index = arrItemCount
            tempItem.InputControlType = InputControlTypeEnum.TextBox
            ' Among the entries built in this method, this is the one marked required.
            tempItem.IsRequired = True
            tempItem.ConcatenateTextValueToPrevText = True
            ' AutoQuote is set on the IP address, subnet mask, gateway and gateway metric text
            ' entries, but not on the sub-interface entry or any of the choice entries.
            tempItem.AutoQuote = True
            tempItem.Switch = "addr="
            tempItem.SyntaxPosition = syntaxPos
            tempItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ReDim Preserve .Item(arrItemCount)
            .Item(arrItemCount) = tempItem

            tempItem = InitializeMyCommandItem()
            arrItemCount = arrItemCount + 1
            syntaxPos = syntaxPos + 1
            tempItem.DisplayName = "Subnet Mask"
            tempItem.Index = arrItemCount
            tempItem.InputControlType = InputControlTypeEnum.TextBox
            tempItem.ConcatenateTextValueToPrevText = True
            tempItem.AutoQuote = True
            tempItem.Switch = "mask="
            tempItem.SyntaxPosition = syntaxPos
            tempItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ReDim Preserve .Item(arrItemCount)
            .Item(arrItemCount) = tempItem

            tempItem = InitializeMyCommandItem()
            arrItemCount = arrItemCount + 1
            syntaxPos = syntaxPos + 1
            tempItem.Index = arrItemCount
            tempItem.DisplayName = "Type"
            tempItem.Switch = "type="
            tempItem.InputControlType = InputControlTypeEnum.TextAndComboBox
            ' An upper bound of 1 gives two slots, indices 0 and 1, for the unicast and anycast
            ' choices, matching Count = 2.
            tempItem.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            tempItem.ComboBoxItems.Count = 2
            ' The first call passes True as its first argument before any slot is filled. Each
            ' later label and switch assignment takes its slot from IncrementComboIndex(False,
            ' True), so keep each DisplayName line immediately followed by its Switch line.
            IncrementComboIndex(True, True)
            tempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Unicast Address (default)"
            tempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "unicast"
            tempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Anycast Address"
            tempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "anycast"
            tempItem.ConcatenateTextValueToPrevText = True
            tempItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tempItem.SyntaxPosition = syntaxPos
            ReDim Preserve .Item(arrItemCount)
            .Item(arrItemCount) = tempItem

            tempItem = InitializeMyCommandItem()
            arrItemCount = arrItemCount + 1
            syntaxPos = syntaxPos + 1
            tempItem.DisplayName = "Default Gateway"
            tempItem.Index = arrItemCount
            tempItem.InputControlType = InputControlTypeEnum.TextBox
            tempItem.ConcatenateTextValueToPrevText = True
            tempItem.AutoQuote = True
            tempItem.Switch = "gateway="
            tempItem.SyntaxPosition = syntaxPos
            tempItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ReDim Preserve .Item(arrItemCount)
            .Item(arrItemCount) = tempItem


            tempItem = InitializeMyCommandItem()
            arrItemCount = arrItemCount + 1
            syntaxPos = syntaxPos + 1
            tempItem.DisplayName = "Gateway Metric"
            tempItem.Index = arrItemCount
            tempItem.InputControlType = InputControlTypeEnum.TextBox
            tempItem.ConcatenateTextValueToPrevText = True
            tempItem.AutoQuote = True
            tempItem.Switch = "gwmetric="
            tempItem.SyntaxPosition = syntaxPos
            tempItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ReDim Preserve .Item(arrItemCount)
            .Item(arrItemCount) = tempItem

            tempItem = InitializeMyCommandItem()
            arrItemCount = arrItemCount + 1
            syntaxPos = syntaxPos + 1
            tempItem.Index = arrItemCount
            tempItem.DisplayName = "Valid Life time"
            tempItem.Switch = "validlifetime="
            tempItem.InputControlType = InputControlTypeEnum.TextAndComboBox
            ' ReDim without Preserve gives a fresh array with only index 0 for the single Infinite
            ' choice, matching Count = 1.
            ReDim tempItem.ComboBoxItems.Item(0)
            tempItem.ComboBoxItems.Count = 1
            ' Same call pattern as the Type entry, here used for one choice only.
            IncrementComboIndex(True, True)
            tempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Infinite"
            tempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "infinite"
            tempItem.ConcatenateTextValueToPrevText = True
            tempItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tempItem.SyntaxPosition = syntaxPos
            ReDim Preserve .Item(arrItemCount)
            .Item(arrItemCount) = tempItem

            tempItem = InitializeMyCommandItem()
            arrItemCount = arrItemCount + 1
            syntaxPos = syntaxPos + 1
            tempItem.Index = arrItemCount
            tempItem.DisplayName = "Preferred Life time"
            tempItem.Switch = "preferredlifetime="
            tempItem.InputControlType = InputControlTypeEnum.TextAndComboBox
            ' The preferred lifetime entry repeats the valid lifetime layout: one slot, Count = 1,
            ' and the single Infinite choice.
            ReDim tempItem.ComboBoxItems.Item(0)
            tempItem.ComboBoxItems.Count = 1
            IncrementComboIndex(True, True)
            tempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Infinite"
            tempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "infinite"
            tempItem.ConcatenateTextValueToPrevText = True
            tempItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tempItem.SyntaxPosition = syntaxPos
            ReDim Preserve .Item(arrItemCount)
            .Item(arrItemCount) = tempItem


            tempItem = InitializeMyCommandItem()
            arrItemCount = arrItemCount + 1
            syntaxPos = syntaxPos + 1
            tempItem.Index = arrItemCount
            tempItem.DisplayName = "LUID of Sub-Interface"
            tempItem.Switch = "subinterface="
            tempItem.InputControlType = InputControlTypeEnum.TextBox
            tempItem.ConcatenateTextValueToPrevText = True
            tempItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tempItem.SyntaxPosition = syntaxPos
            ReDim Preserve .Item(arrItemCount)
            .Item(arrItemCount) = tempItem

            tempItem = InitializeMyCommandItem()
            arrItemCount = arrItemCount + 1
            syntaxPos = syntaxPos + 1
            tempItem.Index = arrItemCount
            tempItem.DisplayName = "Store"
            tempItem.Switch = "store="
            tempItem.InputControlType = InputControlTypeEnum.TextAndComboBox
            ' Same two-slot layout as the Type entry, here choosing between the active and
            ' persistent store values.
            tempItem.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            tempItem.ComboBoxItems.Count = 2
            IncrementComboIndex(True, True)
            tempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Address will disappear on next boot"
            tempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "active"
            tempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Address will be persistent (Default)"
            tempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "persistent"
            tempItem.ConcatenateTextValueToPrevText = True
            tempItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tempItem.SyntaxPosition = syntaxPos
            ReDim Preserve .Item(arrItemCount)
            .Item(arrItemCount) = tempItem

            tempItem = InitializeMyCommandItem()
            arrItemCount = arrItemCount + 1
            syntaxPos = syntaxPos + 1
            tempItem.Index = arrItemCount
            tempItem.DisplayName = "skip as source"
            tempItem.Switch = "skipassource="
            tempItem.InputControlType = InputControlTypeEnum.TextAndComboBox
            ' Two slots hold the True and False choices for skipassource, placed by the same
            ' IncrementComboIndex pattern.
            tempItem.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            tempItem.ComboBoxItems.Count = 2
            IncrementComboIndex(True, True)
            tempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "True"
            tempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "true"
            tempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "False"
            tempItem.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "false"
            tempItem.ConcatenateTextValueToPrevText = True
            tempItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tempItem.SyntaxPosition = syntaxPos
            ReDim Preserve .Item(arrItemCount)
            .Item(arrItemCount) = tempItem

            ' The help entry is created with New rather than InitializeMyCommandItem, so any field
            ' not set below keeps the type's default value, including InputControlType.
            Dim HelpData As New MyCommandItem
            arrItemCount = arrItemCount + 1
            syntaxPos = syntaxPos + 1
            HelpData.Index = arrItemCount
            HelpData.DisplayName = "Help"
            HelpData.Switch = "/?"
            HelpData.ExecuteOnDBLClick = True
            HelpData.PermanentBgColor = globalHelpItemBackgroundColoR_
            HelpData.IsHelpItem = True
            HelpData.SyntaxPosition = syntaxPos
            ReDim Preserve .Item(arrItemCount)
            .Item(arrItemCount) = HelpData

            ' Twelve entries at indices 0 to 11 give Count = 12.
            .Count = arrItemCount + 1 'Help :?
        End With
    End Function


#End Region
End Module
