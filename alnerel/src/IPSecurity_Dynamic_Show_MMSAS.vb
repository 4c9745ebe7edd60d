Option Strict On
Option Explicit On


''' <summary>
''' Module holding a single builder for the main mode security association option list; it keeps no
''' state of its own and reads only the shared colours and the shared yes/no choice list.
''' </summary>
Module IPSecurity_Dynamic_Show_MMSAS

    ''' <summary>
    ''' Builds the option list for the main mode security association display. Count = 6 must match
    ''' the six slots, 0 to 5, filled below.
    ''' </summary>
    Public Function InitializeNetshIPSecurityDynamicShowMMSASData() As MyCommandItemCollection

        ' The With works on the function's own return variable, so everything set inside it is
        ' what the caller gets back when End Function is reached, without any Return statement.
        With InitializeNetshIPSecurityDynamicShowMMSASData
            .Count = 6
            ' ReDim sizes the item array from Count, so Count = 6 gives upper bound 5 and slots 0
            ' to 5. Count must be set on the line before, because this line reads it.
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 lies outside 0 to Count - 1, so no option is selected when the list is first
            ' built.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh IPSecurity Dynamic Show MMSAS"

            Dim tempItem As MyCommandItem

            ' A fresh New before each option starts it from default field values, so nothing set
            ' on the previous option, such as a choice list or AutoQuote, carries into this one.
            tempItem = New MyCommandItem
            With tempItem '0
                .Index = 0
                .DisplayName = "All"
                ' This Switch is "all" with no leading space, unlike the " all" choice used by the
                ' name lists of the policy and filter displays.
                .Switch = "all"
                ' All is a checkbox, so it carries only its switch text and has no choice list.
                .InputControlType = Declarations.InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
            .Item(0) = tempItem

            tempItem = New MyCommandItem
            With tempItem '1
                .Index = 1
                .DisplayName = "Source Address"
                ' The parameter switches in this list end in "=", while All and Help carry bare
                ' words because neither has a text or choice input.
                .Switch = "srcaddr="
                .InputControlType = Declarations.InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Positions 8, 12 and 14 are left unused in this list, so an option can be placed
                ' between existing ones without renumbering.
                .SyntaxPosition = 9
            End With
            .Item(1) = tempItem

            tempItem = New MyCommandItem
            With tempItem '2
                .Index = 2
                .DisplayName = "Destination Address"
                .Switch = "dstaddr="
                .InputControlType = Declarations.InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 10
            End With
            .Item(2) = tempItem

            tempItem = New MyCommandItem
            With tempItem '3
                .Index = 3
                .DisplayName = "Format"
                .Switch = "format="
                .InputControlType = Declarations.InputControlTypeEnum.ComboBox
                .AutoQuote = True
                ' The ReDim must come before the entries are filled, since it creates the array
                ' they are written into. Upper bound 1 gives two entries, List and Table, matching
                ' Count = 2; being a ReDim without Preserve, it also clears any earlier entries.
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Count = 2
                .ComboBoxItems.Item(0).DisplayName = "List"
                .ComboBoxItems.Item(0).Switch = "list"
                .ComboBoxItems.Item(1).DisplayName = "Table"
                .ComboBoxItems.Item(1).Switch = "table"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 11
            End With
            .Item(3) = tempItem

            tempItem = New MyCommandItem
            With tempItem '4
                .Index = 4
                .DisplayName = "Resolve DNS"
                .Switch = "resolvedns="
                .InputControlType = Declarations.InputControlTypeEnum.ComboBox
                .AutoQuote = True
                ' Reuses the shared yes/no choice list.
                .ComboBoxItems = yesNoCombO_
                .ConcatenateTextValueToPrevText = True

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Resolve DNS at 13 follows Format at 11, so positions still rise with slot order,
                ' and the built line lists options in the order they are stored.
                .SyntaxPosition = 13
            End With
            .Item(4) = tempItem

            tempItem = New MyCommandItem
            With tempItem '5
                .Index = 5
                .DisplayName = "Help"
                .Switch = "?"
                ' Help sets no InputControlType, AutoQuote or choice list, so those fields stay at
                ' the defaults New gave it.
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Help takes the highest position, 15, so it follows every other option.
                .SyntaxPosition = 15
            End With
            ' Help fills the last slot, 5, which is Count - 1. An option added after it needs
            ' Count raised first, or its assignment would fall outside the array.
            .Item(5) = tempItem

        End With


    End Function


End Module
