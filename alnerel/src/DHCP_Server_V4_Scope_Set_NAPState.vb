' Builds and returns the item list for one end-of-branch command screen: a target server box, a
' required target scope box, a required two-choice option combo and a help item. One function does
' all the work. It appends each item to the collection's Item array in order, numbering it with
' the running counter intex, and sets Count from the final index once help is stored.
Option Explicit On
Option Strict On

Module DHCP_Server_V4_Scope_Set_NAPState
    Public Function InitializeNetshDHCPServerV4ScopeSetNAPStateData() As MyCommandItemCollection
        Dim itemsCol As New MyCommandItemCollection
        With itemsCol
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With
        ' intex starts below zero and is raised before each item, so the items get indices 0 to 3
        ' and each ReDim Preserve grows the array to exactly that index plus one.
        Dim intex As Integer = -1
        ' syntax is raised for every item, even the two with fixed positions, so the option lands
        ' at 10 and help at 11, and positions 8 and 9 go unused.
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

        'add option
        itm = InitializeMyCommandItem()

        intex += 1
        syntax += 1
        itm.Index = intex
        itm.DisplayName = "option"
        itm.InputControlType = InputControlTypeEnum.ComboBox
        itm.IsRequired = True
        itm.AutoQuote = True

        ' The result of the (True, True) call is discarded; each entry then takes its fourth
        ' argument from a separate (False, False) call, made in listing order.
        IncrementComboIndex(True, True)
        SetComboBoxData(itm.ComboBoxItems, "On", "on", IncrementComboIndex(False, False))
        SetComboBoxData(itm.ComboBoxItems, "Off", "off", IncrementComboIndex(False, False))

        itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        itm.SyntaxPosition = syntax
        ReDim Preserve itemsCol.Item(intex)
        itemsCol.Item(intex) = itm

        'help
        Dim hlpitm As New MyCommandItem

        intex += 1
        syntax += 1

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

        ' Four items sit at indices 0 to 3, so Count becomes 4.
        itemsCol.Count = intex + 1
        InitializeNetshDHCPServerV4ScopeSetNAPStateData = itemsCol
    End Function

End Module
