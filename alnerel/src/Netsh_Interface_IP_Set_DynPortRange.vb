Module Netsh_Interface_IP_Set_DynPortRange


    ''' <summary>
    ''' Builds the item list for the dynamic port range command: three required fields, an optional
    ''' Store list and a help entry, in the order they are written out.
    ''' </summary>
    Public Function InitializeNetshInterfaceIPSetDynPortRangeData() As MyCommandItemCollection
        ' Nothing gives the collection its default field values, so Item starts empty and Count
        ' stays at zero until the last line of this function.
        InitializeNetshInterfaceIPSetDynPortRangeData = Nothing

        InitializeNetshInterfaceIPSetDynPortRangeData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshInterfaceIPSetDynPortRangeData.IsEndOfBranch = True
        ' -1 means no item is selected yet, because item indexes start at 0.
        InitializeNetshInterfaceIPSetDynPortRangeData.CurrentlySelectedItemIndex = -1

        Dim i As New MyCommandItem
        Dim index As Integer = -1
        ' Raised before each item is built, so Protocol gets 6, Start Port 7, Number Of Ports 8,
        ' Store 9 and Help 10.
        Dim Position As Integer = 5 'this is the syntax position where the command switch will be written out
        'this item will be the same for any MyCommand set... just the Item and syntax definitions will be different
        i = InitializeMyCommandItem() : index = index + 1 : Position = Position + 1
        'InitializeMyCommandItem() initializes variables to starting values. So this means
        'we can initialize only the variables that we need for this particular command.
        'If we don't want multiple interfaces, then we basically don't need to initialize them.
        'We really only need to initialize what we want to change from the initial values.
        With i
            'Protocol=(tcp udp)
            'Specifies the protocol for which the dynamic port range is adjusted.
            '  ¦ tcp    Specifies the dynamic port range that is used for TCP connections.
            '  ¦ udp    Specifies the dynamic port range for incoming UDP datagrams.
            .DisplayName = "Protocol"
            .Switch = "protocol="
            .Index = index
            .InputControlType = InputControlTypeEnum.ComboBox
            .IsRequired = True
            ' Upper bound 1 gives two slots, and Count and the number of DisplayName and Switch
            ' pairs below must match it.
            .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            .ComboBoxItems.Count = 2
            ' Resets the combo index before the first entry. Each line below takes its index from
            ' a fresh call, so every DisplayName must stay directly above its own Switch.
            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "TCP"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "tcp"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "UDP"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "udp"
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = Position
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With
        ' Grows the array by one so its upper bound equals index. The item's Index field must
        ' equal that slot.
        ReDim Preserve InitializeNetshInterfaceIPSetDynPortRangeData.Item(index)
        InitializeNetshInterfaceIPSetDynPortRangeData.Item(index) = i

        i = InitializeMyCommandItem() : index = index + 1 : Position = Position + 1

        With i
            'StartPort= >=0
            'Sets the first port number that is used for dynamic ports.
            'Must be a positive integer.
            .DisplayName = "Start Port"
            .Switch = "startport="
            .Index = index
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = Position
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With
        ReDim Preserve InitializeNetshInterfaceIPSetDynPortRangeData.Item(index)
        InitializeNetshInterfaceIPSetDynPortRangeData.Item(index) = i

        i = InitializeMyCommandItem() : index = index + 1 : Position = Position + 1

        With i
            'NumberOfPorts= >=0
            'Sets the number of ports in the dynamic port range.
            'To prevent port overlap, the total number of ports cannot exceed 65534.
            'Must be a positive integer.
            .DisplayName = "Number Of Ports"
            ' Example: a start port of 49152 with 16384 ports covers 49152 to 65535, since 49152 +
            ' 16384 - 1 = 65535.
            .Switch = "numberofports="
            .Index = index
            .InputControlType = InputControlTypeEnum.TextBox
            .IsRequired = True
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = Position
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With
        ReDim Preserve InitializeNetshInterfaceIPSetDynPortRangeData.Item(index)
        InitializeNetshInterfaceIPSetDynPortRangeData.Item(index) = i

        i = InitializeMyCommandItem() : index = index + 1 : Position = Position + 1

        With i
            'Store=(Active | Persistent)
            'Updates only the active configuration. By default, the Store option is active.
            'Otherwise no setting will be modified.
            '  ¦ Active     Specifies that the new setting is loaded into active memory. 
            'The setting will disappear on
            '   the next boot.
            '  ¦ Persistent Specifies that the new setting is stored as part of the persistent router configuration and
            '  also loaded into active memory. The setting will be persistent.
            .Index = index
            .DisplayName = "Store"
            .Switch = "store="
            ' IsRequired is not set here, so Store keeps the starting value from
            ' InitializeMyCommandItem, unlike the three fields above.
            .InputControlType = InputControlTypeEnum.ComboBox
            .ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
            .ComboBoxItems.Count = 2
            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Setting will disappear on next boot"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "active"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Setting will be persistent "
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "persistent"
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = Position
        End With

        ReDim Preserve InitializeNetshInterfaceIPSetDynPortRangeData.Item(index)
        InitializeNetshInterfaceIPSetDynPortRangeData.Item(index) = i

        ' The help item starts from New rather than from InitializeMyCommandItem, so any field not
        ' set below keeps the type's own default.
        Dim n As New MyCommandItem

        'help item
        index = index + 1 : Position = Position + 1
        With n
            ' Help takes the next index and position after the last field, so it always ends the
            ' list and the Count set below includes it.
            .Index = index
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = Position
        End With
        ReDim Preserve InitializeNetshInterfaceIPSetDynPortRangeData.Item(index)
        InitializeNetshInterfaceIPSetDynPortRangeData.Item(index) = n
        'end of help item

        InitializeNetshInterfaceIPSetDynPortRangeData.Count = index + 1

    End Function

End Module
