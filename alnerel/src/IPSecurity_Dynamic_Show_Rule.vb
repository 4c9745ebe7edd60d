' Builds and returns the leaf parameter list for the Show Rule command: eleven parameters followed
' by a Help entry. Each entry is filled in a local MyCommandItem inside its own With block and
' then assigned to its slot. The slot is therefore set by the .Item(n) assignment and the trailing
' item comment, not by the variable's name or number. Parameters are either free text boxes or
' text boxes paired with a combo list of DisplayName and Switch pairs. All of them share the
' group-1 background and ConcatenateTextValueToPrevText. The Show initializer stores the returned
' list as the Rule entry's children.
Option Explicit On
Option Infer Off

Module IPSecurity_Dynamic_Show_Rule

    Public Function InitializeNetshIPSecurityDynamicShowRuleData() As MyCommandItemCollection
        ' The With block works directly on the function's implicit return variable, which is
        ' returned whole at the end.
        With InitializeNetshIPSecurityDynamicShowRuleData

            ' Upper bound 11 gives the 12 slots counted below, indices 0 to 11.
            ReDim .Item(11)
            .Count = 12
            .ExtractDataOfSelectedItemOnly = False
            ' False here, together with IsEndOfBranch, marks a leaf level of plain parameters,
            ' unlike the Show level above, which sets ExtractDataOfSelectedItemOnly to True and
            ' sets no IsEndOfBranch.
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh IPSecurity Dynamic Show Rule"


            Dim myDynamicShowMMFilterItem_0 As MyCommandItem
            With myDynamicShowMMFilterItem_0 ' item(0)
                .Index = 0
                .DisplayName = "Type"
                .Switch = "type="
                .InputControlType = Declarations.InputControlTypeEnum.TextAndComboBox
                .AutoQuote = True
                ' The combo array gets upper bound 1, so two entries; Count is set by hand and has
                ' to be changed together with this bound and the filled entries.
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Count = 2
                .ComboBoxItems.Item(0).DisplayName = "Transport"
                .ComboBoxItems.Item(0).Switch = "transport"
                .ComboBoxItems.Item(1).DisplayName = "Tunnel"
                .ComboBoxItems.Item(1).Switch = "tunnel"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' SyntaxPosition does not follow slot order: Type 7, Source Address 8, Destination
                ' Address 9, Source Mask 10, Destination Mask 11, then Protocol through Resolve
                ' DNS at 12 to 17. By position, both addresses come before both masks, even though
                ' Source Mask sits between them in the list.
                .SyntaxPosition = 7
            End With
            .Item(0) = myDynamicShowMMFilterItem_0

            Dim myDynamicShowMMFilterItem_3 As MyCommandItem
            With myDynamicShowMMFilterItem_3 ' item(1)
                .Index = 1
                .DisplayName = "Source Address"
                .Switch = "srcaddr="
                .InputControlType = Declarations.InputControlTypeEnum.TextBox
                ' AutoQuote is set on every text box parameter here and on Type, Protocol and
                ' Resolve DNS.
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8
            End With
            .Item(1) = myDynamicShowMMFilterItem_3

            Dim myDynamicShowMMFilterItem_4 As MyCommandItem
            With myDynamicShowMMFilterItem_4 ' item(2)
                .Index = 2
                .DisplayName = "Source Mask"
                .Switch = "srcmask="
                .InputControlType = Declarations.InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 10
            End With
            .Item(2) = myDynamicShowMMFilterItem_4

            Dim myDynamicShowMMFilterItem_5 As MyCommandItem
            With myDynamicShowMMFilterItem_5 ' item(3)
                .Index = 3
                .DisplayName = "Destination Address"
                .Switch = "dstaddr="
                .InputControlType = Declarations.InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 9
            End With
            .Item(3) = myDynamicShowMMFilterItem_5

            Dim myDynamicShowMMFilterItem_6 As MyCommandItem
            With myDynamicShowMMFilterItem_6 ' item(4)
                .Index = 4
                .DisplayName = "Destination Mask"
                .Switch = "dstmask="
                .InputControlType = Declarations.InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 11
            End With
            .Item(4) = myDynamicShowMMFilterItem_6

            Dim myDynamicShowMMFilterItem_4_ As MyCommandItem
            With myDynamicShowMMFilterItem_4_ ' item(5)
                .Index = 5
                .DisplayName = "Protocol"
                .Switch = "protocol="
                .InputControlType = Declarations.InputControlTypeEnum.TextAndComboBox
                ' Upper bound 4 gives five protocol choices, and Count 5 is set only after all
                ' five are filled; these Switch values are uppercase, unlike the lowercase ones in
                ' the other combo lists here.
                ReDim .ComboBoxItems.Item(4)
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

                .ComboBoxItems.Count = 5
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 12
            End With
            .Item(5) = myDynamicShowMMFilterItem_4_


            Dim myDynamicShowMMFilterItem_8 As MyCommandItem
            With myDynamicShowMMFilterItem_8 ' item(6)
                .Index = 6
                .DisplayName = "Source Port"
                .Switch = "srcport="
                .InputControlType = Declarations.InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 13
            End With
            .Item(6) = myDynamicShowMMFilterItem_8

            Dim myDynamicShowMMFilterItem_7 As MyCommandItem
            With myDynamicShowMMFilterItem_7 ' item(7)
                .Index = 7
                .DisplayName = "Destination Port"
                .Switch = "dstport="
                .InputControlType = Declarations.InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 14
            End With
            .Item(7) = myDynamicShowMMFilterItem_7

            Dim myDynamicShowMMFilterItem_9 As MyCommandItem
            With myDynamicShowMMFilterItem_9 ' item(8)
                .Index = 8
                .DisplayName = "Action In bound"
                .Switch = "actioninbound="
                ' The two action items set no AutoQuote, unlike the other parameters in this list,
                ' and offer the same three choices for inbound and outbound.
                .InputControlType = Declarations.InputControlTypeEnum.TextAndComboBox
                ReDim .ComboBoxItems.Item(2)
                .ComboBoxItems.Item(0).DisplayName = "Permit"
                .ComboBoxItems.Item(0).Switch = "permit"
                .ComboBoxItems.Item(1).DisplayName = "Block"
                .ComboBoxItems.Item(1).Switch = "block"
                .ComboBoxItems.Item(2).DisplayName = "Negotiate"
                .ComboBoxItems.Item(2).Switch = "negotiate"
                .ComboBoxItems.Count = 3
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 15
            End With
            .Item(8) = myDynamicShowMMFilterItem_9

            Dim myDynamicShowMMFilterItem_10 As MyCommandItem
            With myDynamicShowMMFilterItem_10 ' item(9)
                .Index = 9
                .DisplayName = "Action Out bound"
                .Switch = "actionoutbound="
                .InputControlType = Declarations.InputControlTypeEnum.TextAndComboBox
                ReDim .ComboBoxItems.Item(2)
                .ComboBoxItems.Item(0).DisplayName = "Permit"
                .ComboBoxItems.Item(0).Switch = "permit"
                .ComboBoxItems.Item(1).DisplayName = "Block"
                .ComboBoxItems.Item(1).Switch = "block"
                .ComboBoxItems.Item(2).DisplayName = "Negotiate"
                .ComboBoxItems.Item(2).Switch = "negotiate"
                .ComboBoxItems.Count = 3
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 16
            End With
            .Item(9) = myDynamicShowMMFilterItem_10

            Dim myDynamicShowMMFilterItem_11 As MyCommandItem
            With myDynamicShowMMFilterItem_11 ' item(10)
                .Index = 10
                .DisplayName = "Resolve DNS"
                .Switch = "resolvedns="
                .InputControlType = Declarations.InputControlTypeEnum.TextAndComboBox
                .AutoQuote = True
                ' Resolve DNS takes its choices from the shared yesNoCombO_ list instead of
                ' building its own.
                .ComboBoxItems = yesNoCombO_
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 17
            End With
            .Item(10) = myDynamicShowMMFilterItem_11

            Dim myDynamicShowMMFilterItem_1 As MyCommandItem
            With myDynamicShowMMFilterItem_1 ' item(11)
                .Index = 11
                .DisplayName = "Help"
                .Switch = "?"
                .ExecuteOnDBLClick = True
                ' The Help entry uses its own background colour, is flagged as the help item,
                ' executes on double-click and sits at SyntaxPosition 19, leaving 18 unused by
                ' this list.
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 19
            End With
            .Item(11) = myDynamicShowMMFilterItem_1

        End With

        ' Returns the fully built list, which callers assign directly as a SubCommandsCollection.
        Return InitializeNetshIPSecurityDynamicShowRuleData
    End Function
End Module
