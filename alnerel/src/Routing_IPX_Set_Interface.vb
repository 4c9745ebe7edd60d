' Builds the input form for setting an interface. It holds a required interface-name box, two
' optional keyword fields whose values come from fixed lists, and a help item. The collection is
' marked as the end of a branch. Each item gets its own syntax position, rising from 7 to 10 in
' array order.
Option Explicit On 
Option Strict On

Module Routing_IPX_Set_Interface
    Function InitializeNetshRoutingIPXSetInterfaceData() As MyCommandItemCollection
        Dim o As New MyCommandItemCollection
        With o
            ' A Count of 4 matches ReDim .Item(3), because ReDim takes the upper bound: 3 + 1 = 4
            ' slots, indexes 0 to 3.
            .Count = 4
            ReDim .Item(3)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            ' One variable is reused for every item. After each item is stored, a New instance is
            ' created before the next one is filled, so each slot gets a separate object.
            Dim _CommandItem As New MyCommandItem
            With _CommandItem
                .Index = 0
                .DisplayName = "Interface Name"
                ' The interface-name item in each of the other builders here uses this same group
                ' value, 43. Keep it equal if these items are meant to share values.
                .SharedValuesGroupIndex = 43
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.NicName
                .AutoQuote = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
            .Item(0) = _CommandItem

            _CommandItem = New MyCommandItem
            With _CommandItem
                .Index = 1
                .DisplayName = "ADM State"
                ' A switch ending in "=" is paired with ConcatenateTextValueToPrevText. Unlike the
                ' name item above, this item has no IsRequired flag.
                .Switch = "ADMSTATE="
                .InputControlType = InputControlTypeEnum.TextAndComboBox
                .ComboBoxItems.Count = 2
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Item(0).DisplayName = "Enabled"
                .ComboBoxItems.Item(0).Switch = "ENABLED"
                .ComboBoxItems.Item(1).DisplayName = "Disabled"
                .ComboBoxItems.Item(1).Switch = "DISABLED"
                .AutoQuote = True
                .ComboBoxItems = enabledDisabledCombo_
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8
            End With
            .Item(1) = _CommandItem

            _CommandItem = New MyCommandItem
            With _CommandItem
                .Index = 2
                .DisplayName = "WAN Protocol"
                .Switch = "WANPROTOCOL="
                .InputControlType = InputControlTypeEnum.TextAndComboBox
                .ComboBoxItems.Count = 2
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Item(0).DisplayName = "PPP"
                .ComboBoxItems.Item(0).Switch = "PPP"
                .ComboBoxItems.Item(1).DisplayName = "IPXWAN"
                .ComboBoxItems.Item(1).Switch = "IPXWAN"
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                ' The WAN protocol item uses the second colour group, while the name and
                ' admin-state items use the first.
                .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
                .SyntaxPosition = 9
            End With
            .Item(2) = _CommandItem

            _CommandItem = New MyCommandItem
            With _CommandItem
                .Index = 3
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                ' The help item comes last in both array index and syntax position.
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 10
            End With
            .Item(3) = _CommandItem
        End With
        Return o

    End Function
End Module
