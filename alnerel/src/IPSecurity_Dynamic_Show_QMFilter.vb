Option Strict On
Option Explicit On

Imports System.Runtime.InteropServices

''' <summary>
''' Module holding a single builder for the quick mode filter option list; like the other display
''' modules, it keeps no state and reads only the shared colours and the shared yes/no choice list.
''' </summary>
Module IPSecurity_Dynamic_Show_QMFilter

    ''' <summary>
    ''' Builds the option list for the quick mode filter display, with 13 options. Count = 13 gives
    ''' slots 0 to 12, and each Index below must equal the slot it is stored in.
    ''' </summary>
    Public Function InitializeNetshIPSecurityDynamicShowQMFilterData() As MyCommandItemCollection

        ' Filling the function's own return variable through With means the finished collection is
        ' returned at End Function without a Return statement.
        With InitializeNetshIPSecurityDynamicShowQMFilterData
            .Count = 13
            ' Count = 13 makes the upper bound 12. Count has to be set before this line, since the
            ' ReDim reads it to size the array.
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 matches no slot in 0 to 12, so no option is selected when the list is first
            ' shown.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh IPSecurity Dynamic Show QMFilter"

            Dim tempItem As MyCommandItem

            ' Each option begins with New so that fields set on the previous option, such as
            ' Switch or ComboBoxItems, do not carry over into the next one.
            tempItem = New MyCommandItem
            With tempItem '0
                .Index = 0
                .DisplayName = "Name"
                ' The name sets only TextboxOnlySwitch, not Switch. The All choice supplies its
                ' own text.
                .TextboxOnlySwitch = "name="
                .InputControlType = Declarations.InputControlTypeEnum.ComboBox
                ' Upper bound 0 gives room for the single All entry, matching Count = 1.
                ReDim .ComboBoxItems.Item(0)
                .ComboBoxItems.Count = 1
                .ComboBoxItems.Item(0).DisplayName = "All"
                ' The choice text " all" starts with a space, while the Type and Protocol choices
                ' below carry no leading space.
                .ComboBoxItems.Item(0).Switch = " all"
                .AutoQuote = True
                ' Name is the only option in this list marked IsRequired.
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
            .Item(0) = tempItem

            tempItem = New MyCommandItem
            With tempItem '1
                .Index = 1
                .DisplayName = "Type"
                .Switch = "type="
                .InputControlType = Declarations.InputControlTypeEnum.ComboBox
                .AutoQuote = True
                ' Upper bound 1 gives the Generic and Specific entries, matching Count = 2. The
                ' ReDim comes first because the entries are written into the array it creates.
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Count = 2
                .ComboBoxItems.Item(0).DisplayName = "Generic"
                .ComboBoxItems.Item(0).Switch = "generic"
                .ComboBoxItems.Item(1).DisplayName = "Specific"
                .ComboBoxItems.Item(1).Switch = "specific"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Type at 8 directly follows Name at 7, so the two lead the built line ahead of
                ' every address.
                .SyntaxPosition = 8
            End With
            .Item(1) = tempItem

            tempItem = New MyCommandItem
            With tempItem '2
                .Index = 2
                .DisplayName = "Source Address"
                .Switch = "srcaddr="
                ' Addresses, masks and ports are TextBox fields, so they take whatever text is
                ' typed, with no list of allowed values.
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
                .DisplayName = "Source Mask"
                .Switch = "srcmask="
                .InputControlType = Declarations.InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Stored before the destination address but placed at 11 in the command line,
                ' after the destination address at 10. Array order and command-line order are kept
                ' apart by SyntaxPosition.
                .SyntaxPosition = 11
            End With
            .Item(3) = tempItem

            tempItem = New MyCommandItem
            With tempItem '4
                .Index = 4
                .DisplayName = "Destination Address"
                .Switch = "dstaddr="
                .InputControlType = Declarations.InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Position 10 puts the destination address ahead of the source mask (11) in the
                ' built command, even though it is stored one slot later.
                .SyntaxPosition = 10
            End With
            .Item(4) = tempItem

            tempItem = New MyCommandItem
            With tempItem '5
                .Index = 5
                .DisplayName = "Destination Mask"
                .Switch = "dstmask="
                .InputControlType = Declarations.InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Destination Mask at 12 follows Source Mask at 11, so when all four are filled
                ' the line runs srcaddr 9, dstaddr 10, srcmask 11, dstmask 12, with both addresses
                ' first and then both masks.
                .SyntaxPosition = 12
            End With
            .Item(5) = tempItem

            tempItem = New MyCommandItem
            With tempItem '6
                .Index = 6
                .DisplayName = "Protocol"
                .Switch = "protocol="
                .InputControlType = Declarations.InputControlTypeEnum.ComboBox
                ' Upper bound 4 gives five slots for Any, ICMP, TCP, UDP and RAW, matching Count =
                ' 5. The switch text for these choices is upper case, unlike the other choice
                ' lists here.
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
                ' Protocol at 13 follows the masks and comes before the ports at 14 and 15.
                .SyntaxPosition = 13
            End With
            .Item(6) = tempItem

            tempItem = New MyCommandItem
            With tempItem '7
                .Index = 7
                .DisplayName = "Source Port"
                .Switch = "srcport="
                .InputControlType = Declarations.InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 14
            End With
            .Item(7) = tempItem

            tempItem = New MyCommandItem
            With tempItem '8
                .Index = 8
                .DisplayName = "Destination Port"
                .Switch = "dstport="
                .InputControlType = Declarations.InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' The ports are stored in slots 7 and 8 and placed at 14 and 15, so from Protocol
                ' onward, slot order and position order agree again.
                .SyntaxPosition = 15
            End With
            .Item(8) = tempItem

            tempItem = New MyCommandItem
            With tempItem '9
                .Index = 9
                .DisplayName = "Action In bound"
                .Switch = "actioninbound="
                .InputControlType = Declarations.InputControlTypeEnum.ComboBox
                ' Three choices, so the upper bound is 2. The inbound and outbound lists are built
                ' separately with the same permit, block and negotiate entries, so editing one
                ' leaves the other unchanged.
                ReDim .ComboBoxItems.Item(2)
                ' Count must equal the upper bound plus one: 2 + 1 = 3.
                .ComboBoxItems.Count = 3
                .ComboBoxItems.Item(0).DisplayName = "Permit"
                .ComboBoxItems.Item(0).Switch = "permit"
                .ComboBoxItems.Item(1).DisplayName = "Block"
                .ComboBoxItems.Item(1).Switch = "block"
                .ComboBoxItems.Item(2).DisplayName = "Negotiate"
                .ComboBoxItems.Item(2).Switch = "negotiate"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 16
            End With
            .Item(9) = tempItem

            tempItem = New MyCommandItem
            With tempItem '10
                .Index = 10
                .DisplayName = "Action Out bound"
                .Switch = "actionoutbound="
                .InputControlType = Declarations.InputControlTypeEnum.ComboBox
                ReDim .ComboBoxItems.Item(2)
                .ComboBoxItems.Count = 3
                .ComboBoxItems.Item(0).DisplayName = "Permit"
                .ComboBoxItems.Item(0).Switch = "permit"
                .ComboBoxItems.Item(1).DisplayName = "Block"
                .ComboBoxItems.Item(1).Switch = "block"
                .ComboBoxItems.Item(2).DisplayName = "Negotiate"
                .ComboBoxItems.Item(2).Switch = "negotiate"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Outbound sits at 17, one past inbound at 16, so the two actions appear together,
                ' with inbound first.
                .SyntaxPosition = 17
            End With
            .Item(10) = tempItem


            tempItem = New MyCommandItem
            With tempItem '11
                .Index = 11
                .DisplayName = "Resolve DNS"
                .Switch = "resolvedns="
                .InputControlType = Declarations.InputControlTypeEnum.ComboBox
                .AutoQuote = True
                ' Reuses the shared yes/no choice list.
                .ComboBoxItems = yesNoCombO_
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Resolve DNS at 18 is the highest parameter position in this list.
                .SyntaxPosition = 18
            End With
            .Item(11) = tempItem

            tempItem = New MyCommandItem
            With tempItem '12
                .Index = 12
                .DisplayName = "Help"
                .Switch = "?"
                ' Help sets no InputControlType, AutoQuote or ComboBoxItems, so those keep the
                ' defaults New gave it.
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Help at 20 leaves 19 unused and keeps Help after every other option.
                .SyntaxPosition = 20
            End With
            ' Help is stored in slot 12, the upper bound set by Count = 13. Adding an option means
            ' raising Count and moving Help's slot and Index together, so that each Index still
            ' equals its slot.
            .Item(12) = tempItem

        End With


    End Function


End Module
