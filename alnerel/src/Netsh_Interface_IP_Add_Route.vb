''' <summary>
''' Builds the option list for a netsh route-adding command. The list holds a required prefix, the
''' shared interface entry relabelled as interface name or index, next hop, site prefix length,
''' metric, publish, two lifetimes, store, and help last. Entries are appended one at a time to the
''' returned collection's Item array, with Index equal to the slot and SyntaxPosition counting up
''' from 6, so the block order sets both. The publish entry hands its three choices to
''' SetComboBoxData, while the other choice entries size their combo array first and fill it through
''' IncrementComboIndex. None of the blocks here sets AutoQuote.
''' </summary>
Module Netsh_Interface_IP_Add_Route
#Region "Netsh Interface IP Add Route"

    Public Function InitializeNetshInterfaceIPAddRouteData() As MyCommandItemCollection
        Dim tempItem As New MyCommandItem
        ' The function name serves as the result variable, so the With block fills the object that
        ' is returned.
        InitializeNetshInterfaceIPAddRouteData = New MyCommandItemCollection
        With InitializeNetshInterfaceIPAddRouteData
            'Used to populate an collection, so you can have multiple objects of the same type displayed in the options area.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            ' The counters start at -1 and 5, so the ten entries end at index 9 and position 15.
            Dim arrItemCount As Integer = -1
            Dim syntaxPos As Integer = 5

            ' Prefix takes slot 0 and position 6, ahead of the interface entry. The address
            ' builder above puts the interface entry first instead.
            tempItem = InitializeMyCommandItem()
            arrItemCount = arrItemCount + 1
            syntaxPos = syntaxPos + 1
            tempItem.Index = arrItemCount
            tempItem.DisplayName = "Prefix"
            tempItem.Switch = "prefix="
            tempItem.InputControlType = InputControlTypeEnum.TextBox '"Textbox"
            tempItem.IsRequired = True
            tempItem.ConcatenateTextValueToPrevText = True
            tempItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tempItem.SyntaxPosition = syntaxPos
            ReDim Preserve .Item(arrItemCount)
            .Item(arrItemCount) = tempItem

            arrItemCount = arrItemCount + 1
            syntaxPos = syntaxPos + 1
            ReDim Preserve .Item(arrItemCount)
            ' The shared interface entry is reused, but four of its fields are overwritten
            ' afterwards. Index and SyntaxPosition place it at slot 1 and position 7, and Switch
            ' and DisplayName are set to interface= and its label for this command.
            .Item(arrItemCount) = _Netsh_InterfaceName_Shared_Switch.InitializeNesthInterfaceNameSharedSwitchData()
            .Item(arrItemCount).Index = arrItemCount
            .Item(arrItemCount).SyntaxPosition = syntaxPos
            .Item(arrItemCount).Switch = "interface="
            .Item(arrItemCount).DisplayName = "Interface name or index"
 

            tempItem = InitializeMyCommandItem()
            arrItemCount = arrItemCount + 1
            syntaxPos = syntaxPos + 1
            tempItem.Index = arrItemCount
            tempItem.DisplayName = "Next Hop"
            tempItem.Switch = "nexthop="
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
            tempItem.DisplayName = "Site Prefix Length"
            tempItem.Switch = "siteprefixlength="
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
            tempItem.DisplayName = "Metric"
            tempItem.Switch = "metric="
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
            tempItem.DisplayName = "publish"
            tempItem.Switch = "publish="
            tempItem.InputControlType = InputControlTypeEnum.TextAndComboBox
            ' The combo array is not sized in this method before these three calls.
            ' SetComboBoxData receives ComboBoxItems and the index IncrementComboIndex returns
            ' with False as its second argument.
            IncrementComboIndex(True, True)
            ' Each call passes a label together with its switch, so each choice's pair is placed
            ' in one step rather than through two separate assignments.
            SetComboBoxData(tempItem.ComboBoxItems, "Yes", "yes", IncrementComboIndex(False, False))
            SetComboBoxData(tempItem.ComboBoxItems, "No", "no", IncrementComboIndex(False, False))
            SetComboBoxData(tempItem.ComboBoxItems, "Age", "age", IncrementComboIndex(False, False))
            tempItem.ConcatenateTextValueToPrevText = True
            tempItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tempItem.SyntaxPosition = syntaxPos
            ReDim Preserve .Item(arrItemCount)
            .Item(arrItemCount) = tempItem

            tempItem = InitializeMyCommandItem()
            arrItemCount = arrItemCount + 1
            syntaxPos = syntaxPos + 1
            tempItem.Index = arrItemCount
            tempItem.DisplayName = "Valid Life time"
            tempItem.Switch = "validlifetime="
            tempItem.InputControlType = InputControlTypeEnum.TextAndComboBox
            ' ReDim without Preserve gives one slot, index 0, for the single Infinite choice,
            ' matching Count = 1.
            ReDim tempItem.ComboBoxItems.Item(0)
            tempItem.ComboBoxItems.Count = 1
            ' The same IncrementComboIndex pattern as the address builder: one call with True
            ' first, then one call per label and per switch assignment.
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
            tempItem.DisplayName = "Store"
            tempItem.Switch = "store="
            tempItem.InputControlType = InputControlTypeEnum.TextAndComboBox
            ' Upper bound 1 gives two slots for the active and persistent store choices, matching
            ' Count = 2.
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

            ' Built with New rather than InitializeMyCommandItem, so fields not set below keep the
            ' type's defaults.
            Dim HelpData As New MyCommandItem
            arrItemCount = arrItemCount + 1
            syntaxPos = syntaxPos + 1
            HelpData.Index = arrItemCount
            HelpData.DisplayName = "Help"
            HelpData.Switch = "?"
            HelpData.ExecuteOnDBLClick = True
            HelpData.PermanentBgColor = globalHelpItemBackgroundColoR_
            HelpData.IsHelpItem = True
            HelpData.SyntaxPosition = syntaxPos
            ReDim Preserve .Item(arrItemCount)
            .Item(arrItemCount) = HelpData
            ' Ten entries at indices 0 to 9 give Count = 10.
            .Count = arrItemCount + 1 'Help :?
        End With
    End Function

#End Region
End Module
