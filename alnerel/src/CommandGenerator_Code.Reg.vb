#Region "reg add"
''' <summary>
''' Each item is stored at Item(.Index), and several items point at others through GUID texts, so
''' reordering the blocks shifts indices and syntax positions, while every GUID named in a condition
''' must still match the GUID set on the item it refers to.
''' </summary>
Module Reg_Add
    ''' <summary>
    ''' Builds the reg add option list, grown one slot at a time like the search-path list.
    ''' </summary>
    Public Function InitializeRegAddData() As MyCommandItemCollection
        ' The item array is not pre-sized; only the ReDim Preserve that comes before each store
        ' decides its length.
        Dim lvData As New MyCommandItemCollection
        '-------------------------------
        lvData.ExtractDataOfSelectedItemOnly = False
        lvData.IsEndOfBranch = True
        lvData.CurrentlySelectedItemIndex = -1

        Dim lvDATAITEM As MyCommandItem = Nothing
        ' Starting at -1 makes the first increment give slot 0, and each ReDim Preserve below sets
        ' the upper bound to lvIndex, so there are exactly lvIndex + 1 slots when each item is
        ' stored.
        Dim lvIndex As Integer = -1

        ' Uses the same global counter as the search-path list. Each call advances it, so
        ' positions depend on how many lists were built earlier.
        globalNextSyntaxPosition_ += 1
        ' The global is incremented only here; the per-item increments below change only this
        ' local copy. With a counter of 20, the global becomes 21, remote machine gets 22 and
        ' Help, the tenth item, gets 31, while the global stays at 21.
        Dim lvSyntaxPosition As Integer = globalNextSyntaxPosition_

        '**********************************************************
        lvDATAITEM = InitializeMyCommandItem()
        lvIndex += 1
        ' Index and position are advanced together in every block, so each item's position is the
        ' incremented global plus its index plus 1, for example 21 + 0 + 1 = 22 here.
        lvSyntaxPosition += 1
        With lvDATAITEM
            .Index = lvIndex
            .DisplayName = "remote machine"
            .Switch = "\\"
            ' Both conditions name the root key item by GUID 0003-000001 with the combo switches
            ' hklm and hku. Changing that GUID or those switch texts breaks this dependency.
            .DependencyPolicies = "hklm{0003-000001}^1~2,hku{0003-000001}^1~2"
            ' Remote machine, root key and subkey share QuotingGroup 1 and take consecutive
            ' SharedValuesGroupIndex values 62, 63 and 64. Keep them together when renumbering.
            .SharedValuesGroupIndex = 62
            .QuotingGroup = 1
            .TextValueAppendage = "\"
            .InputControlType = InputControlTypeEnum.TextBox
            .AppendToNextText = True
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            ' The only item coloured with group 3; all others use group 1.
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = lvSyntaxPosition
        End With
        ' Growing the array to upper bound lvIndex before the assignment keeps the store in range;
        ' swapping the two lines would throw IndexOutOfRangeException on the new slot.
        ReDim Preserve lvData.Item(lvIndex)
        lvData.Item(lvDATAITEM.Index) = lvDATAITEM
        '**********************************************************
        lvDATAITEM = InitializeMyCommandItem()
        lvIndex += 1
        lvSyntaxPosition += 1
        With lvDATAITEM
            .Index = lvIndex
            .DisplayName = "root key"
            ' Referenced by the remote machine and subkey dependencies, so change all three
            ' together.
            .GUID = "0003-000001"
            .ForceTextValueColorToSwitchColor = True
            .QuotingGroup = 1
            .SharedValuesGroupIndex = 63
            ' Root key is a required ComboBox, index 1, whose entry switch texts are what the
            ' remote machine condition matches against.
            .InputControlType = InputControlTypeEnum.ComboBox
            .IsRequired = True
            .AutoQuote = True
            ' Each combo calls IncrementComboIndex(True, True) before its first entry. The (False,
            ' False) calls then supply the index passed to each SetComboBoxData.
            IncrementComboIndex(True, True)
            ' Entries take combo indices in call order, so HKLM comes first and HKCC last; the
            ' hklm and hku switch texts here must stay spelled as the remote machine condition
            ' spells them.
            SetComboBoxData(.ComboBoxItems, "HKLM", "hklm", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "HKCU", "hkcu", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "HKCR", "hkcr", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "HKU", "hku", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "HKCC", "hkcc", IncrementComboIndex(False, False))
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = lvSyntaxPosition
        End With
        ReDim Preserve lvData.Item(lvIndex)
        lvData.Item(lvDATAITEM.Index) = lvDATAITEM
        '**********************************************************
        lvDATAITEM = InitializeMyCommandItem()
        lvIndex += 1
        lvSyntaxPosition += 1
        With lvDATAITEM
            .Index = lvIndex
            .DisplayName = "subkey"
            .Switch = "\"
            ' This condition names only the root key GUID, with no switch text before the brace,
            ' unlike the remote machine condition, which names two specific entries.
            .DependencyPolicies = "{0003-000001}^1~2"
            .QuotingGroup = 1
            .SharedValuesGroupIndex = 64
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            ' Subkey is the third and last member of QuotingGroup 1, after remote machine and root
            ' key, and joins both its switch and its text onto the previous text.
            .ConcatenateSwitchToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = lvSyntaxPosition
        End With
        ReDim Preserve lvData.Item(lvIndex)
        lvData.Item(lvDATAITEM.Index) = lvDATAITEM
        '**********************************************************
        lvDATAITEM = InitializeMyCommandItem()
        lvIndex += 1
        lvSyntaxPosition += 1
        With lvDATAITEM
            .Index = lvIndex
            .DisplayName = "value"
            ' Value Name depends on this GUID together with the /v entry. Renaming the /v switch
            ' text breaks that dependency.
            .GUID = "0003-000002"
            .ForceTextValueColorToSwitchColor = True
            .InputControlType = InputControlTypeEnum.ComboBox
            .AutoQuote = True
            IncrementComboIndex(True, True)
            ' The /v switch text here is the one Value Name pairs with this GUID in its condition;
            ' /ve is not named by any condition in this list.
            SetComboBoxData(.ComboBoxItems, "specify value name", "/v", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "add an empty value name (Default)", "/ve", IncrementComboIndex(False, False))
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = lvSyntaxPosition
        End With
        ReDim Preserve lvData.Item(lvIndex)
        lvData.Item(lvDATAITEM.Index) = lvDATAITEM

        '**********************************************************
        lvDATAITEM = InitializeMyCommandItem()
        lvIndex += 1
        lvSyntaxPosition += 1
        With lvDATAITEM
            .Index = lvIndex
            .DisplayName = "Value Name"
            ' Value Name sets no Switch, unlike its neighbours, and its two conditions are split
            ' at the comma, the first pairing the /v entry with the value combo's GUID.
            .DependencyPolicies = "/v{0003-000002}^14~2,{0003-000003}^4~3"
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = lvSyntaxPosition
        End With
        ReDim Preserve lvData.Item(lvIndex)
        lvData.Item(lvDATAITEM.Index) = lvDATAITEM


        '**********************************************************
        lvDATAITEM = InitializeMyCommandItem()
        lvIndex += 1
        lvSyntaxPosition += 1

        With lvDATAITEM
            .Index = lvIndex
            .DisplayName = "registry value data type"
            ' The REG_MULTI_SZ separator depends on this GUID.
            .GUID = "0003-000004"
            .Switch = "/t"
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Six entries, reg_sz first; reordering them changes their combo indices, while the
            ' separator's condition names reg_multi_sz by its switch text rather than by index.
            IncrementComboIndex(True, True)
            SetComboBoxData(.ComboBoxItems, "REG_SZ", "reg_sz", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "REG_MULTI_SZ", "reg_multi_sz", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "REG_EXPAND_SZ", "reg_expand_sz", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "REG_DWORD", "reg_dword", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "REG_BINARY", "reg_binary", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "REG_NONE", "reg_none", IncrementComboIndex(False, False))
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = lvSyntaxPosition
        End With
        ReDim Preserve lvData.Item(lvIndex)
        lvData.Item(lvDATAITEM.Index) = lvDATAITEM

        '**********************************************************
        lvDATAITEM = InitializeMyCommandItem()
        lvIndex += 1
        lvSyntaxPosition += 1
        With lvDATAITEM
            .Index = lvIndex
            .DisplayName = "REG_MULTI_SZ separator character"
            .Switch = "/s"
            ' The condition joins the /t switch and the reg_multi_sz entry switch with the data
            ' type's GUID. It must match all three exactly.
            .DependencyPolicies = "/t reg_multi_sz{0003-000004}^1~2"
            ' The separator sets no IsRequired flag, so unlike root key and subkey it is optional.
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = lvSyntaxPosition
        End With
        ReDim Preserve lvData.Item(lvIndex)
        lvData.Item(lvDATAITEM.Index) = lvDATAITEM
        '**********************************************************
        lvDATAITEM = InitializeMyCommandItem()
        lvIndex += 1
        lvSyntaxPosition += 1
        With lvDATAITEM
            .Index = lvIndex
            .DisplayName = "data to asign"
            .Switch = "/d"
            ' The /d item carries an ExclusiveList but no IsRequired flag or condition.
            .ExclusiveList = "/k-"
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = lvSyntaxPosition
        End With
        ReDim Preserve lvData.Item(lvIndex)
        lvData.Item(lvDATAITEM.Index) = lvDATAITEM

        '**********************************************************
        lvDATAITEM = InitializeMyCommandItem()
        lvIndex += 1
        lvSyntaxPosition += 1
        With lvDATAITEM
            .Index = lvIndex
            .DisplayName = "Forcefully Overwrite Existing value"
            ' The /f checkbox sets no IsRequired, DependencyPolicies or ExclusiveList.
            .Switch = "/f"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = lvSyntaxPosition
        End With
        ReDim Preserve lvData.Item(lvIndex)
        lvData.Item(lvDATAITEM.Index) = lvDATAITEM
        '**********************************************************
        Dim lvHelpDataItem As New MyCommandItem

        lvIndex += 1
        lvSyntaxPosition += 1
        With lvHelpDataItem
            .Index = lvIndex
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = lvSyntaxPosition
        End With
        ' The array reaches its final upper bound of 9 here, ten slots for the ten items.
        ReDim Preserve lvData.Item(lvIndex)
        lvData.Item(lvHelpDataItem.Index) = lvHelpDataItem

        ' Count is set once, after the last ReDim, so it equals the array length: indices 0 to 9
        ' give a Count of 10.
        lvData.Count = lvIndex + 1
        Return lvData
    End Function
End Module
#End Region
