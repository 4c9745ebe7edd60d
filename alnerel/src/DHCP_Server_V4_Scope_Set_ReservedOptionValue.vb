' Builds and returns the item list for an end-of-branch command screen that sets an option value
' for a reserved address within a scope. Items are appended in order: target server, target scope,
' a required reserved IP box, then option code, data type, user class, vendor class, force flag,
' the option value, and help last. Each item's array slot comes from intex. Every item except
' server and scope takes its SyntaxPosition from the running syntax counter, so the block order
' fixes both numbers. Count is set from the final index once help is stored.
Option Explicit On
Option Strict On

Module DHCP_Server_V4_Scope_Set_ReservedOptionValue
    Public Function InitializeNetshDHCPServerV4ScopeSetReservedOptionValueData() As MyCommandItemCollection
        Dim itemsCol As New MyCommandItemCollection
        With itemsCol
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With
        Dim intex As Integer = -1
        ' Raised once per item from 7, syntax gives reserved IP 10, option code 11, data type 12,
        ' user 13, vendor 14, force flag 15, option value 16 and help 17.
        Dim syntax As Integer = 7

        Dim itm As New MyCommandItem

        'add target server
        itm = InitializeMyCommandItem()

        intex += 1
        syntax += 1
        itm.Index = intex
        itm.DisplayName = "target server"
        ' Only server and scope set SharedValuesGroupIndex here, with 9 and 77, the same values
        ' those two fields carry in every module of this group.
        itm.SharedValuesGroupIndex = 9
        itm.InputControlType = InputControlTypeEnum.TextBox
        itm.AutoQuote = True
        itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Fixed positions 4 and 7 keep server and scope ahead of the reserved IP at 10, whatever
        ' the counter holds when they are built.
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

        'reserved ip
        itm = InitializeMyCommandItem()

        intex += 1
        syntax += 1
        itm.Index = intex
        ' Placed right after the scope, the reserved IP shifts every later field one index and one
        ' syntax position further on than in the option value screen, which lacks this item.
        itm.DisplayName = "reserved IP"
        itm.InputControlType = InputControlTypeEnum.TextBox
        itm.IsRequired = True
        itm.AutoQuote = True
        itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        itm.SyntaxPosition = syntax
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

        ' As in every combo block, the discarded (True, True) call comes first, and each entry
        ' then takes its fourth argument from its own (False, False) call in listing order.
        IncrementComboIndex(True, True)
        SetComboBoxData(itm.ComboBoxItems, "Byte", "byte", IncrementComboIndex(False, False))
        SetComboBoxData(itm.ComboBoxItems, "Word", "word", IncrementComboIndex(False, False))
        SetComboBoxData(itm.ComboBoxItems, "DWord", "dword", IncrementComboIndex(False, False))
        SetComboBoxData(itm.ComboBoxItems, "String", "string", IncrementComboIndex(False, False))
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
        ' User and vendor are the only text boxes here with "="-terminated switches and
        ' ConcatenateTextValueToPrevText set, and neither is required.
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
        ' Unlike data type, this combo is not marked IsRequired; its two entries pass the
        ' lowercase values "dhcpfullforce" and "dhcpnoforce".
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

        ' Help comes from New instead of InitializeMyCommandItem, so only the type's defaults and
        ' the properties set here apply to it.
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

        ' Ten items sit at indices 0 to 9, so Count becomes 10.
        itemsCol.Count = intex + 1
        InitializeNetshDHCPServerV4ScopeSetReservedOptionValueData = itemsCol
    End Function

End Module
