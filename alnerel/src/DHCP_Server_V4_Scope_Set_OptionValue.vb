' Builds and returns the item list for an end-of-branch command screen that sets an option value
' on a scope. Items are appended in this order: target server, target scope, option code, a data
' type combo, user and vendor class name boxes, a force flag combo, the option value, and finally
' help. Each item takes its array slot from intex. Apart from server and scope, each also takes
' its SyntaxPosition from the running syntax counter, so reordering the blocks below changes both
' numbers. Count is set only after the last item is stored.
Option Explicit On
Option Strict On

Module DHCP_Server_V4_Scope_Set_OptionValue
    Public Function InitializeNetshDHCPServerV4ScopeSetOptionValueData() As MyCommandItemCollection
        Dim itemsCol As New MyCommandItemCollection
        With itemsCol
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With
        Dim intex As Integer = -1
        ' Starting at 7 and raising syntax before every item gives option code 10, data type 11,
        ' user 12, vendor 13, force flag 14, option value 15 and help 16.
        Dim syntax As Integer = 7

        Dim itm As New MyCommandItem

        'add target server
        itm = InitializeMyCommandItem()

        intex += 1
        syntax += 1
        itm.Index = intex
        itm.DisplayName = "target server"
        ' Server and scope are the only items here with a SharedValuesGroupIndex, 9 and 77, the
        ' same numbers these two fields get in every module in this group.
        itm.SharedValuesGroupIndex = 9
        itm.InputControlType = InputControlTypeEnum.TextBox
        itm.AutoQuote = True
        itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Server and scope ignore the counter and keep fixed positions 4 and 7, both below the
        ' first counted position of 10, so positions 5, 6, 8 and 9 are never used by this
        ' collection.
        itm.SyntaxPosition = 4
        ReDim Preserve itemsCol.Item(intex)
        itemsCol.Item(intex) = itm

        'add target scope
        itm = InitializeMyCommandItem()

        intex += 1
        syntax += 1
        itm.Index = intex
        itm.DisplayName = "target scope"
        itm.SharedValuesGroupIndex = 77
        itm.InputControlType = InputControlTypeEnum.TextBox
        itm.IsRequired = True
        itm.AutoQuote = True
        itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        itm.SyntaxPosition = 7
        ReDim Preserve itemsCol.Item(intex)
        itemsCol.Item(intex) = itm

        'add option code
        itm = InitializeMyCommandItem()

        intex += 1
        syntax += 1
        itm.Index = intex
        itm.DisplayName = "option code"
        itm.InputControlType = InputControlTypeEnum.TextBox
        itm.IsRequired = True
        itm.AutoQuote = True
        itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        itm.SyntaxPosition = syntax
        ReDim Preserve itemsCol.Item(intex)
        itemsCol.Item(intex) = itm

        'add data type
        itm = InitializeMyCommandItem()

        intex += 1
        syntax += 1
        itm.Index = intex
        itm.DisplayName = "data type"
        itm.InputControlType = InputControlTypeEnum.ComboBox
        itm.IsRequired = True
        itm.AutoQuote = True

        ' Each combo block first calls IncrementComboIndex(True, True) and discards its result;
        ' the entries then take their fourth argument from successive (False, False) calls.
        IncrementComboIndex(True, True)
        SetComboBoxData(itm.ComboBoxItems, "Byte", "byte", IncrementComboIndex(False, False))
        SetComboBoxData(itm.ComboBoxItems, "Word", "word", IncrementComboIndex(False, False))
        SetComboBoxData(itm.ComboBoxItems, "DWord", "dword", IncrementComboIndex(False, False))
        SetComboBoxData(itm.ComboBoxItems, "String", "string", IncrementComboIndex(False, False))
        ' Shown text and passed value can differ in more than case: the list shows "IP Address"
        ' while the value given is "ipaddress".
        SetComboBoxData(itm.ComboBoxItems, "IP Address", "ipaddress", IncrementComboIndex(False, False))
        itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        itm.SyntaxPosition = syntax
        ReDim Preserve itemsCol.Item(intex)
        itemsCol.Item(intex) = itm

        'user class name
        itm = InitializeMyCommandItem()

        intex += 1
        syntax += 1
        itm.Index = intex
        itm.DisplayName = "user class name"
        ' The user and vendor boxes carry switches ending in "=" and set
        ' ConcatenateTextValueToPrevText, unlike every other text box here, and neither is marked
        ' IsRequired.
        itm.Switch = "user="

        itm.InputControlType = InputControlTypeEnum.TextBox
        itm.AutoQuote = True
        itm.ConcatenateTextValueToPrevText = True

        itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        itm.SyntaxPosition = syntax
        ReDim Preserve itemsCol.Item(intex)
        itemsCol.Item(intex) = itm

        'vendor class name
        itm = InitializeMyCommandItem()

        intex += 1
        syntax += 1
        itm.Index = intex
        itm.DisplayName = "vendor class name"
        itm.Switch = "vendor="

        itm.InputControlType = InputControlTypeEnum.TextBox
        itm.AutoQuote = True
        itm.ConcatenateTextValueToPrevText = True

        itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        itm.SyntaxPosition = syntax
        ReDim Preserve itemsCol.Item(intex)
        itemsCol.Item(intex) = itm

        'force flag
        itm = InitializeMyCommandItem()

        intex += 1
        syntax += 1
        itm.Index = intex
        itm.DisplayName = "force flag"
        itm.InputControlType = InputControlTypeEnum.ComboBox
        ' Force flag is the only combo in this list not marked IsRequired; data type, by contrast,
        ' is required.
        itm.AutoQuote = True

        IncrementComboIndex(True, True)
        SetComboBoxData(itm.ComboBoxItems, "DHCP full force", "dhcpfullforce", IncrementComboIndex(False, False))
        SetComboBoxData(itm.ComboBoxItems, "DHCP no force", "dhcpnoforce", IncrementComboIndex(False, False))
        itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        itm.SyntaxPosition = syntax
        ReDim Preserve itemsCol.Item(intex)
        itemsCol.Item(intex) = itm

        'add option value
        itm = InitializeMyCommandItem()

        intex += 1
        syntax += 1
        itm.Index = intex
        itm.DisplayName = "option value"
        itm.InputControlType = InputControlTypeEnum.TextBox
        itm.IsRequired = True
        itm.AutoQuote = True
        itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        itm.SyntaxPosition = syntax
        ReDim Preserve itemsCol.Item(intex)
        itemsCol.Item(intex) = itm

        'help
        Dim hlpitm As New MyCommandItem

        intex += 1
        syntax += 1

        ' Help is created with New rather than InitializeMyCommandItem, so it holds only the
        ' type's own defaults plus the properties set here.
        With hlpitm
            .Index = intex
            .DisplayName = "Help"
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True

            .SyntaxPosition = syntax
        End With

        ReDim Preserve itemsCol.Item(intex)
        itemsCol.Item(intex) = hlpitm

        ' Nine items sit at indices 0 to 8, so Count becomes 9.
        itemsCol.Count = intex + 1
        InitializeNetshDHCPServerV4ScopeSetOptionValueData = itemsCol
    End Function

End Module
