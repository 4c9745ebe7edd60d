' Builds and returns the item list for an end-of-branch command screen that joins a scope to a
' superscope or removes it from one. Items are appended in order: target server, target scope, a
' required superscope name, a required two-choice state flag, and help. Each item gets its array
' slot from intex, and every item but server and scope gets its SyntaxPosition from the syntax
' counter. Count is set from the last index after help is stored.
Option Explicit On
Option Strict On

Module DHCP_Server_V4_Scope_Set_Superscope
    Public Function InitializeNetshDHCPServerV4ScopeSetSuperscopeData() As MyCommandItemCollection
        Dim itemsCol As New MyCommandItemCollection
        With itemsCol
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With
        Dim intex As Integer = -1
        ' Starting at 7 and raising syntax for every item gives the superscope name 10, the state
        ' flag 11 and help 12.
        Dim syntax As Integer = 7

        Dim itm As New MyCommandItem

        'add target server
        itm = InitializeMyCommandItem()

        intex += 1
        syntax += 1
        itm.Index = intex
        itm.DisplayName = "target server"
        itm.SharedValuesGroupIndex = 9
        itm.InputControlType = InputControlTypeEnum.TextBox
        itm.AutoQuote = True
        itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Fixed positions 4 and 7 place server and scope before every counted position, which
        ' begins at 10.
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

        'super scope name
        itm = InitializeMyCommandItem()
        intex += 1
        syntax += 1
        itm.Index = intex
        itm.DisplayName = "super scope name"
        itm.InputControlType = InputControlTypeEnum.TextBox
        itm.IsRequired = True
        itm.AutoQuote = True
        itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        itm.SyntaxPosition = syntax

        ReDim Preserve itemsCol.Item(intex)
        itemsCol.Item(intex) = itm

        'state flag
        itm = InitializeMyCommandItem()
        intex += 1
        syntax += 1
        itm.Index = intex
        itm.DisplayName = "state flag"
        itm.InputControlType = InputControlTypeEnum.ComboBox
        itm.IsRequired = True
        itm.AutoQuote = True

        ' The (True, True) call runs first and its result is discarded; each of the two entries
        ' then takes its fourth argument from its own (False, False) call.
        IncrementComboIndex(True, True)
        ' Each long descriptive label maps to a one-character value: joining passes "1" and
        ' removing passes "0".
        SetComboBoxData(itm.ComboBoxItems, "Join the scope to the specified superscope", "1", IncrementComboIndex(False, False))
        SetComboBoxData(itm.ComboBoxItems, "Remove the scope from the superscope", "0", IncrementComboIndex(False, False))
        itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        itm.SyntaxPosition = syntax
        ReDim Preserve itemsCol.Item(intex)
        itemsCol.Item(intex) = itm

        'help
        Dim hlpitm As New MyCommandItem

        intex += 1
        syntax += 1

        ' Help is created with New, not InitializeMyCommandItem, so only the type's defaults and
        ' the properties below apply.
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

        ' Five items sit at indices 0 to 4, so Count becomes 5.
        itemsCol.Count = intex + 1
        InitializeNetshDHCPServerV4ScopeSetSuperscopeData = itemsCol
    End Function

End Module
