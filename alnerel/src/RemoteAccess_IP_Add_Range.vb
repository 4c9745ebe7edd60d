' Builds the options for adding a range to the static address pool: required from and to text
' boxes followed by help. All three are shown together rather than chosen one at a time, and the
' collection ends its branch. Each entry starts as a fresh MyCommandItem and goes into the slot
' that matches its Index.
Option Strict Off
Option Explicit On
Module RemoteAccess_IP_Add_Range
    ''
    '' Name:      InitializeNetshRemoteAccessIPAddRangeData
    ''
    '' Purpose:   Initializes command data.
    ''
    '' Input:     None
    ''
    '' Returns:   The initialized command item collection
    ''
    Public Function InitializeNetshRemoteAccessIPAddRangeData() As MyCommandItemCollection
        With InitializeNetshRemoteAccessIPAddRangeData
            ' Count 3 must come before the ReDim, which sizes the array to indices 0 through 2.
            .Count = 3
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh RemoteAccess Add IP"
            Dim iterativeCommand As MyCommandItem

            iterativeCommand = New MyCommandItem
            iterativeCommand.Index = 0
            iterativeCommand.DisplayName = "From"
            iterativeCommand.Switch = "from="
            iterativeCommand.InputControlType = InputControlTypeEnum.TextBox
            iterativeCommand.AutoQuote = True
            ' Both endpoints are marked IsRequired, and their switches end in =, ready for the
            ' typed address to follow.
            iterativeCommand.IsRequired = True
            iterativeCommand.ConcatenateTextValueToPrevText = True
            iterativeCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            iterativeCommand.SyntaxPosition = 7
            .Item(0) = iterativeCommand

            iterativeCommand = New MyCommandItem
            iterativeCommand.Index = 1
            iterativeCommand.DisplayName = "To"
            iterativeCommand.Switch = "to="
            iterativeCommand.InputControlType = InputControlTypeEnum.TextBox
            iterativeCommand.AutoQuote = True
            iterativeCommand.IsRequired = True
            iterativeCommand.ConcatenateTextValueToPrevText = True
            iterativeCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            iterativeCommand.SyntaxPosition = 8
            .Item(1) = iterativeCommand

            iterativeCommand = New MyCommandItem
            iterativeCommand.Index = 2
            iterativeCommand.DisplayName = "Help"
            iterativeCommand.Switch = "/?"
            iterativeCommand.ExecuteOnDBLClick = True
            iterativeCommand.PermanentBgColor = globalHelpItemBackgroundColoR_
            iterativeCommand.IsHelpItem = True
            ' Syntax positions step through 7, 8 and 9 after the selector's 6, with help last.
            iterativeCommand.SyntaxPosition = 9
            .Item(2) = iterativeCommand
        End With
    End Function
End Module
