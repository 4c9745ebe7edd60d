Option Strict On
Option Explicit On


''' <summary>
''' Module holding a single builder for the quick mode security association option list; it keeps no
''' state and reads only the shared colours and the shared yes/no choice list.
''' </summary>
Module IPSecurity_Dynamic_Show_QMSAS

    ''' <summary>
    ''' Builds the option list for the quick mode security association display. Count = 7 must match
    ''' the slots 0 to 6 filled below.
    ''' </summary>
    Public Function InitializeNetshIPSecurityDynamicShowQMSASData() As MyCommandItemCollection

        ' Fills the function's own return variable through With, so the list is returned at End
        ' Function without a Return statement.
        With InitializeNetshIPSecurityDynamicShowQMSASData
            .Count = 7
            ' Count = 7 gives upper bound 6 and slots 0 to 6. The ReDim depends on Count being set
            ' on the line before.
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 matches no slot, so no option starts out selected.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh IPSecurity Dynamic Show QMSAS"

            Dim tempItem As MyCommandItem

            ' New before each option resets every field, so nothing set on the previous option
            ' carries into this one.
            tempItem = New MyCommandItem
            With tempItem '0
                .Index = 0
                .DisplayName = "All"
                .Switch = "all"
                ' All is a checkbox here, as in the main mode list, but unlike that list it also
                ' sets AutoQuote and ConcatenateTextValueToPrevText.
                .InputControlType = Declarations.InputControlTypeEnum.CheckBox
                .AutoQuote = True
                ' ExclusiveList is set only on this option across these six lists.
                .ExclusiveList = "name-"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
            .Item(0) = tempItem

            tempItem = New MyCommandItem
            With tempItem '1
                .Index = 1
                .DisplayName = "Source Address"
                .Switch = "srcaddr="
                .InputControlType = Declarations.InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Positions here run one after another from 7 to 12. To keep them distinct, an
                ' option added in between needs the later positions shifted.
                .SyntaxPosition = 8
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
                .SyntaxPosition = 9
            End With
            .Item(2) = tempItem

            tempItem = New MyCommandItem
            With tempItem '3
                .Index = 3
                .DisplayName = "Protocol"
                .Switch = "protocol="
                .InputControlType = Declarations.InputControlTypeEnum.ComboBox
                ' Upper bound 4 gives the five protocol slots, matching Count = 5.
                ReDim .ComboBoxItems.Item(4)
                .ComboBoxItems.Count = 5
                .ComboBoxItems.Item(0).DisplayName = "Any"
                .ComboBoxItems.Item(0).Switch = "ANY"
                .ComboBoxItems.Item(1).DisplayName = "ICMP"
                .ComboBoxItems.Item(1).Switch = "ICMP"
                .ComboBoxItems.Item(2).DisplayName = "TCP"
                .ComboBoxItems.Item(2).Switch = "TCP"
                .ComboBoxItems.Item(3).DisplayName = "UDP"
                .ComboBoxItems.Item(3).Switch = "UDP"
                .ComboBoxItems.Item(4).DisplayName = "RAW"
                .ComboBoxItems.Item(4).Switch = "RAW"
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Protocol at 10 sits after the addresses at 8 and 9 and before Format at 11.
                .SyntaxPosition = 10
            End With
            .Item(3) = tempItem

            tempItem = New MyCommandItem
            With tempItem '4
                .Index = 4
                .DisplayName = "Format"
                .Switch = "format="
                .InputControlType = Declarations.InputControlTypeEnum.ComboBox
                .AutoQuote = True
                ' Upper bound 1 gives room for List and Table, matching Count = 2. The ReDim has
                ' to come before the entries are written.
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
            .Item(4) = tempItem


            ' A new item here means the Format choice list built just above does not linger on
            ' this option before the shared yes/no list is assigned.
            tempItem = New MyCommandItem
            With tempItem '5
                .Index = 5
                .DisplayName = "Resolve DNS"
                .Switch = "resolvedns="
                .InputControlType = Declarations.InputControlTypeEnum.ComboBox
                .AutoQuote = True
                ' Reuses the shared yes/no choice list.
                .ComboBoxItems = yesNoCombO_
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Resolve DNS at 12 is the highest parameter position in this list.
                .SyntaxPosition = 12
            End With
            .Item(5) = tempItem

            tempItem = New MyCommandItem
            With tempItem '6
                .Index = 6
                .DisplayName = "Help"
                .Switch = "?"
                .ExecuteOnDBLClick = True
                ' Help sets no InputControlType, AutoQuote or choice list, leaving the defaults
                ' from New.
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Help at 14 comes after Resolve DNS at 12, which leaves 13 unused.
                .SyntaxPosition = 14
            End With
            ' Help is in slot 6, the upper bound from Count = 7, and its Index of 6 matches that
            ' slot.
            .Item(6) = tempItem

        End With


    End Function


End Module
