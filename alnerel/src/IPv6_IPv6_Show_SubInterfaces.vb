''' <summary>
''' Builds and returns a new command collection for netsh interface ipv6 show subinterfaces, rather
''' than writing into a shared tree. The items are interface, subinterface LUID, display level,
''' store and help. Each one is appended by growing the array by one slot, with a running slot index
''' and a running syntax position advanced together. The collection's Count is set only at the end,
''' from the final index.
''' </summary>
Module IPv6_IPv6_Show_SubInterfaces

'netsh interface ipv6 show subinterfaces [interface=]ConnectionName [subinterface=]RouterDiscoveryLuid [[level=]normal | verbose] [[store=]active | persistent]

    Public Function InitializeNetshInterfaceIPv6IPv6ShowSubInterfacesData() As MyCommandItemCollection

        Dim x As MyCommandItem
        ' The collection is marked as the end of a branch, with no item selected, before any items
        ' are added.
        Dim SubTypeCollection As New MyCommandItemCollection With {.ExtractDataOfSelectedItemOnly = False, _
                                                                   .IsEndOfBranch = True, _
                                                                   .CurrentlySelectedItemIndex = -1}

        x = New MyCommandItem
        ' y is the slot index and z is the syntax position. They start at -1 and 6, so the first
        ' item gets slot 0 and position 7. Tracing the increments: interface 0/7, subinterface
        ' 1/8, level 2/9, store 3/10, help 4/11.
        Dim y As Integer = -1
        Dim z As Integer = 6

        y = y + 1
        z = z + 1

        ' ReDim Preserve raises the upper bound to y and keeps the items already added.
        ReDim Preserve SubTypeCollection.Item(y)
        ' The interface item starts from a shared template. The With block then overrides its
        ' index, position, required flag and switch for this command.
        SubTypeCollection.Item(y) = InitializeNesthInterfaceNameSharedSwitchData()
        With SubTypeCollection.Item(y)
            .Index = y
            .SyntaxPosition = z
            .IsRequired = False
            .Switch = "interface="
        End With

        ' Reusing x is safe because the previous item was already stored in its slot.
        x = InitializeMyCommandItem()
        y = y + 1
        z = z + 1

        x.DisplayName = "Sub-interface LUID"
        x.Switch = "subinterface="
        x.Index = y
        x.InputControlType = InputControlTypeEnum.TextBox
        x.ConcatenateTextValueToPrevText = True
        x.AutoQuote = True
        x.SyntaxPosition = z
        x.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_

        ReDim Preserve SubTypeCollection.Item(y)
        SubTypeCollection.Item(y) = x

        x = InitializeMyCommandItem()

        y = y + 1
        z = z + 1
        x.Index = y
        x.DisplayName = "Display Level"
        x.Switch = "level="
        x.InputControlType = InputControlTypeEnum.ComboBox
        x.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
        x.ComboBoxItems.Count = 2
        ' The combo array holds only indices 0 and 1, so every index these IncrementComboIndex
        ' calls return must stay in that range. The (True, True) call comes before the entries are
        ' filled.
        IncrementComboIndex(True, True)
        x.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Display one line per subinterface."
        x.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "normal"

        x.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Display extra information on each subinterface."
        x.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "verbose"
        x.ConcatenateTextValueToPrevText = True
        x.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        x.SyntaxPosition = z
        ReDim Preserve SubTypeCollection.Item(y)
        SubTypeCollection.Item(y) = x
        '
        ' Store
        '
        x = InitializeMyCommandItem()

        y = y + 1
        z = z + 1
        x.Index = y
        x.DisplayName = "Store"
        x.Switch = "store="
        x.InputControlType = InputControlTypeEnum.ComboBox
        x.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
        x.ComboBoxItems.Count = 2
        ' The same pattern as the level list: a (True, True) call first, then four (False, True)
        ' calls that address the two entries.
        IncrementComboIndex(True, True)
        x.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Show subinterfaces in the stack (default)"
        x.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "active"

        x.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Show persistent subinterfaces"
        x.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "persistent"
        x.ConcatenateTextValueToPrevText = True
        x.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        x.SyntaxPosition = z

        ReDim Preserve SubTypeCollection.Item(y)
        SubTypeCollection.Item(y) = x


        ' Help is the last item appended, so it takes the highest slot and position.
        Dim cHelp As New MyCommandItem

        y = y + 1
        z = z + 1
        cHelp.Index = y
        cHelp.DisplayName = "Help"
        cHelp.Switch = "?"
        cHelp.ExecuteOnDBLClick = True
        cHelp.PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
        cHelp.IsHelpItem = True
        cHelp.SyntaxPosition = z
        ReDim Preserve SubTypeCollection.Item(y)
        SubTypeCollection.Item(y) = cHelp
        ' Count is set after the last append to y + 1, which is 5 here, so it matches the array's
        ' length (upper bound 4).
        SubTypeCollection.Count = (y + 1)

        Return SubTypeCollection
    End Function


End Module
