''' <summary>
''' Builds the parameter list for the set neighbors command as a separate collection and returns it,
''' instead of writing into the shared tree. Items are appended one at a time: IfLen and
''' syntaxPosition are bumped, the item is prepared, the array grows by ReDim Preserve and the item
''' is stored. At the end, Count is set from the final IfLen. The first item comes from
''' InitializeNesthInterfaceNameSharedSwitchData and then gets its own index, position and switch.
''' </summary>
Module IPv6_IPv6_Set_Neighbors
    Public Function InitializeNetshInterfaceIPv6IPv6SetNeighborsData() As MyCommandItemCollection
        ' These flags are set on the function's implicit return variable, which the rest of the
        ' body fills and which is returned when End Function is reached.
        With InitializeNetshInterfaceIPv6IPv6SetNeighborsData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With


        ' do not change the sequence of subcommands, for they will be referred in netclass.vb
        ' do not change the sequence of subcommands, for they will be referred in netclass.vb
        Dim TEMP1 As MyCommandItem
        TEMP1 = New MyCommandItem
        ' Both counters start one below their first value because each is incremented before use,
        ' so the first item gets index 0 and position 7, and the fifth ends at index 4 and
        ' position 11.
        Dim IfLen As Integer = -1
        Dim syntaxPosition As Integer = 6

        IfLen += 1
        syntaxPosition += 1
        ' ReDim Preserve grows the array to IfLen + 1 slots and keeps the earlier items, so each
        ' append goes after the ones already stored.
        ReDim Preserve InitializeNetshInterfaceIPv6IPv6SetNeighborsData.Item(IfLen)
        InitializeNetshInterfaceIPv6IPv6SetNeighborsData.Item(IfLen) = InitializeNesthInterfaceNameSharedSwitchData()
        With InitializeNetshInterfaceIPv6IPv6SetNeighborsData.Item(IfLen)
            ' These three fields overwrite whatever the shared helper set, so this item takes slot
            ' 0 and the interface= switch.
            .Index = IfLen
            .SyntaxPosition = syntaxPosition
            .Switch = "interface="
        End With

        ' Each following item starts from InitializeMyCommandItem, so any field not set in its
        ' With block keeps that helper's value.
        TEMP1 = InitializeMyCommandItem()
        IfLen += 1
        syntaxPosition += 1
        With TEMP1
            .Index = IfLen
            .DisplayName = "IPv6 Address Of Neighbor"
            .Switch = "address="
            .InputControlType = InputControlTypeEnum.TextBox
            ' This item and the next are marked IsRequired; the Store and Help items here do not
            ' set it.
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve InitializeNetshInterfaceIPv6IPv6SetNeighborsData.Item(IfLen)
        InitializeNetshInterfaceIPv6IPv6SetNeighborsData.Item(IfLen) = TEMP1

        TEMP1 = InitializeMyCommandItem()
        IfLen += 1
        syntaxPosition += 1
        With TEMP1
            .Index = IfLen
            .DisplayName = "Link Layer Address Of Neighbor"
            .Switch = "neighbor="
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve InitializeNetshInterfaceIPv6IPv6SetNeighborsData.Item(IfLen)
        InitializeNetshInterfaceIPv6IPv6SetNeighborsData.Item(IfLen) = TEMP1

        TEMP1 = InitializeMyCommandItem()
        IfLen += 1
        syntaxPosition += 1
        With TEMP1
            .Index = IfLen
            .DisplayName = "Store"
            .Switch = "store="
            .InputControlType = InputControlTypeEnum.ComboBox
            ' An upper bound of 1 gives two combo entries, matching Count 2.
            ReDim .ComboBoxItems.Item(1)
            .ComboBoxItems.Count = 2
            ' The result of this call is discarded. The four writes below reach the two entries
            ' only through the values IncrementComboIndex returns, so reordering these calls
            ' changes which entry each text lands in.
            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Address will disappear after next boot"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "active"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Address will be persistent (Default)"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "persistent"
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve InitializeNetshInterfaceIPv6IPv6SetNeighborsData.Item(IfLen)
        InitializeNetshInterfaceIPv6IPv6SetNeighborsData.Item(IfLen) = TEMP1

        TEMP1 = New MyCommandItem
        IfLen += 1
        syntaxPosition += 1
        With TEMP1
            .Index = IfLen
            .DisplayName = "Help"
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve InitializeNetshInterfaceIPv6IPv6SetNeighborsData.Item(IfLen)
        InitializeNetshInterfaceIPv6IPv6SetNeighborsData.Item(IfLen) = TEMP1

        ' Count is the number of stored items: after five appends IfLen is 4, so Count is 5.
        InitializeNetshInterfaceIPv6IPv6SetNeighborsData.Count = IfLen + 1
    End Function
End Module
