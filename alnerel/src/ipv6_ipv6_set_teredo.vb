' Builds and returns a new collection of six Teredo parameters plus help. It uses the same counter
' scheme as the sub-interface builder: itemIndeX and syntaxPosition start at -1 and 6, rise
' together before each item, and each item is appended with ReDim Preserve. One combo item offers
' four fixed type keywords. Three text-and-combo items each hold a single default entry, and two
' text items get no combo list. Count is assigned only after the last item, as one more than the
' final index.
Imports System.Net.NetworkInformation
Module IPv6_IPv6_Set_Teredo

    Public Function InitializeNetshInterfaceIPv6IPv6SetTeredoData() As MyCommandItemCollection

        Dim sub_CmdListItems As New MyCommandItemCollection
        sub_CmdListItems.ExtractDataOfSelectedItemOnly = False
        sub_CmdListItems.IsEndOfBranch = True
        ' Items will occupy slots 0 to 6, so -1 leaves nothing selected.
        sub_CmdListItems.CurrentlySelectedItemIndex = -1

        Dim item As New MyCommandItem

        ' Both counters start one below their first real value because each block increments
        ' before use, so the first item becomes index 0 at syntax position 7.
        Dim itemIndeX As Integer = -1
        Dim syntaxPosition As Integer = 6

        '............................................................................

        item = InitializeMyCommandItem()

        itemIndeX += 1
        syntaxPosition += 1

        With item
            .DisplayName = "Type"
            .Switch = "type="
            .Index = itemIndeX
            .InputControlType = InputControlTypeEnum.ComboBox
            ' An upper bound of 3 gives four combo slots for default, disabled, client and
            ' enterpriseclient, with Count 4. The eight IncrementComboIndex-indexed writes below
            ' must yield only indices 0 to 3.
            ReDim .ComboBoxItems.Item(3)
            .ComboBoxItems.Count = 4
            ' IncrementComboIndex is called once with True before the list's writes, and each
            ' write passes False. Within every pair the DisplayName write comes before the Switch
            ' write.
            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Default"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "default"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disable the Teredo service."
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enable the Teredo client."
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "client"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Skip managed network detection."
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enterpriseclient"
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = syntaxPosition
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With

        ReDim Preserve sub_CmdListItems.Item(itemIndeX)
        sub_CmdListItems.Item(itemIndeX) = item

        '............................................................................

        item = InitializeMyCommandItem()

        itemIndeX += 1
        syntaxPosition += 1

        With item
            .DisplayName = "Server name (Hostname/IPv4 Address)"
            .Switch = "servername="
            .Index = itemIndeX
            ' One slot holds the single default entry, and Count is 1. The same one-entry setup is
            ' repeated for servervirtualip and supernode below.
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            ReDim .ComboBoxItems.Item(0)
            .ComboBoxItems.Count = 1
            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Default"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "default"
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = syntaxPosition
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With

        ReDim Preserve sub_CmdListItems.Item(itemIndeX)
        sub_CmdListItems.Item(itemIndeX) = item

        '............................................................................

        item = InitializeMyCommandItem()

        itemIndeX += 1
        syntaxPosition += 1

        With item

            .DisplayName = "Client Refresh Interval"
            .Switch = "refreshinterval="
            .Index = itemIndeX
            ' Refresh interval and client port are TextBox items, and no ComboBoxItems array is
            ' allocated for them.
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = syntaxPosition
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With

        ReDim Preserve sub_CmdListItems.Item(itemIndeX)
        sub_CmdListItems.Item(itemIndeX) = item

        '............................................................................

        item = InitializeMyCommandItem()

        itemIndeX += 1
        syntaxPosition += 1

        With item

            .DisplayName = "Client UDP Port"
            .Switch = "clientport="
            .Index = itemIndeX
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = syntaxPosition
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With

        ReDim Preserve sub_CmdListItems.Item(itemIndeX)
        sub_CmdListItems.Item(itemIndeX) = item

        '............................................................................

        item = InitializeMyCommandItem()

        ' The counters now reach 4 and 11 for servervirtualip; supernode follows at 5 and help at
        ' 6 with syntax position 13.
        itemIndeX += 1
        syntaxPosition += 1

        With item
            .DisplayName = "server virtual IP"
            .Switch = "servervirtualip="
            .Index = itemIndeX
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            ReDim .ComboBoxItems.Item(0)
            .ComboBoxItems.Count = 1
            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Default"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "default"
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = syntaxPosition
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With

        ReDim Preserve sub_CmdListItems.Item(itemIndeX)
        sub_CmdListItems.Item(itemIndeX) = item

        '............................................................................

        item = InitializeMyCommandItem()

        itemIndeX += 1
        syntaxPosition += 1

        With item
            .DisplayName = "Super Node (Host name/IPv4 Address)"
            .Switch = "supernode="
            .Index = itemIndeX
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            ReDim .ComboBoxItems.Item(0)
            .ComboBoxItems.Count = 1
            IncrementComboIndex(True, True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Default"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "default"
            .ConcatenateTextValueToPrevText = True
            .SyntaxPosition = syntaxPosition
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        End With

        ReDim Preserve sub_CmdListItems.Item(itemIndeX)
        sub_CmdListItems.Item(itemIndeX) = item

        '............................................................................

        Dim help As New MyCommandItem

        itemIndeX += 1
        syntaxPosition += 1

        With help
            .Index = itemIndeX
            .DisplayName = "Help"
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = syntaxPosition
        End With

        ' This last Preserve grows the array to seven slots, indices 0 to 6.
        ReDim Preserve sub_CmdListItems.Item(itemIndeX)
        sub_CmdListItems.Item(itemIndeX) = help

        '............................................................................

        sub_CmdListItems.Count = itemIndeX + 1

        ' Count was set just above to itemIndeX + 1, which is 6 + 1 = 7, one per slot. Adding a
        ' block before help needs no other change, because the counters and Count follow
        ' automatically.
        Return sub_CmdListItems

    End Function

End Module
