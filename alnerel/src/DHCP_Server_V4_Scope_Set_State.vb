' Builds and returns the item list for an end-of-branch command screen with a target server box, a
' required target scope box, an optional free-text value box and a help item. Items are appended
' in that order through one running index, and Count is set from the final index.
Option Explicit On
Option Strict On

Module DHCP_Server_V4_Scope_Set_State
    Public Function InitializeNetshDHCPServerV4ScopeSetStateData() As MyCommandItemCollection
        Dim itemsCol As New MyCommandItemCollection
        With itemsCol
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
        End With
        Dim intex As Integer = -1
        ' Raised before every item from 7, syntax puts the value at 10 and help at 11, while
        ' server and scope use fixed positions 4 and 7.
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

        'add state value
        itm = InitializeMyCommandItem()

        intex += 1
        syntax += 1
        itm.Index = intex
        ' The value is a plain text box with no IsRequired flag and no preset choices, so any
        ' text, or none, can be entered here.
        itm.DisplayName = "value"
        itm.InputControlType = InputControlTypeEnum.TextBox
        itm.AutoQuote = True
        itm.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        itm.SyntaxPosition = syntax
        ReDim Preserve itemsCol.Item(intex)
        itemsCol.Item(intex) = itm

        'help
        Dim hlpitm As New MyCommandItem

        intex += 1
        syntax += 1

        ' Help is built with New rather than InitializeMyCommandItem, so it has only the type's
        ' defaults plus these properties.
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
        InitializeNetshDHCPServerV4ScopeSetStateData = itemsCol
    End Function

End Module
