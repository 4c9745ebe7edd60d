Option Explicit On

Imports System
Imports System.Diagnostics
Module Interface_IP_Add_Neighbors
    'add Interface Ip  neighbors [interface=<string>]
    '                          address=<IP>
    '                          neighbor=<LLA>
    '                          [subinterface=<integer>|<string>]
    '                          [[store=]active|persistent]
    Public Function InitializeNetshInterfaceIPAddNeighborsData() As MyCommandItemCollection
        Dim result As MyCommandItemCollection, temp As MyCommandItem
        With result
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            ' Both counters start one below their first use, so the first item gets Index 0 and
            ' position 6. The result is interface 6, address 7, neighbor 8, subinterface 9, store
            ' 10 and help 11.
            Dim ItemIndex As Integer = -1, SyntaxPos As Integer = 5
            'interface                  (* The interface over which IPv6 neighbor cache is enumerated *)
            ItemIndex = ItemIndex + 1 : SyntaxPos = SyntaxPos + 1
            ' ReDim Preserve grows the array by one slot and keeps the items already stored.
            ReDim Preserve .Item(ItemIndex)
            ' The shared name item replaces the whole slot, so Index, position and switch must be
            ' set after this line.
            .Item(ItemIndex) = InitializeNesthInterfaceNameSharedSwitchData()
            .Item(ItemIndex).Index = ItemIndex
            .Item(ItemIndex).SyntaxPosition = SyntaxPos
            .Item(ItemIndex).Switch = "interface="
            '  address=<IP>                (* The IPv6 address for the neighbor where you want to add the new entry. *)
            temp = InitializeMyCommandItem()
            ItemIndex = ItemIndex + 1 : SyntaxPos = SyntaxPos + 1
            With temp
                .Index = ItemIndex
                .DisplayName = "Network Address Of Neighbor"
                .Switch = "address="
                ' Address and neighbor are required and, unlike the name fields elsewhere, are not
                ' auto-quoted.
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = SyntaxPos
            End With
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = temp
            '  neighbor=<LLA>              (* The Link-Layer (Physical) address for the neighbor. *)
            temp = InitializeMyCommandItem()
            ItemIndex = ItemIndex + 1 : SyntaxPos = SyntaxPos + 1
            With temp
                .Index = ItemIndex
                .DisplayName = "Link Layer Address Of Neighbor"
                .Switch = "neighbor="
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = SyntaxPos
            End With
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = temp
            '  subinterface                (* Any dial-up and VPN server connections that are sharing an adapter have a subinterface number. Dial-up and VPN clients only have one subinterface number (0). *)
            temp = InitializeMyCommandItem()
            ItemIndex = ItemIndex + 1 : SyntaxPos = SyntaxPos + 1
            With temp
                .Index = ItemIndex
                .DisplayName = "LUID of Sub-interface"
                .Switch = "subinterface="
                .InputControlType = InputControlTypeEnum.TextBox
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = SyntaxPos
            End With
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = temp
            '  [[store=]active|persistent] (* If the value is "active", the address will disappear after the next reboot because it exists only in registry (constant address). If the value is "persistent" (default), the address will disappear also from registry (constant storage). *)
            temp = InitializeMyCommandItem()
            ItemIndex = ItemIndex + 1 : SyntaxPos = SyntaxPos + 1
            With temp
                .Index = ItemIndex
                .DisplayName = "Store"
                .Switch = "store="
                .InputControlType = InputControlTypeEnum.ComboBox
                ' ReDim 1 and Count 2 size the list for the two store choices. Keep them in step
                ' if a choice is added.
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Count = 2
                IncrementComboIndex(True, True)
                .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Address will disappear after next boot"
                .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "active"
                .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Address will be persistent (Default)"
                .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "persistent"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = SyntaxPos
            End With
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = temp
            'Help
            temp = New MyCommandItem
            ItemIndex = ItemIndex + 1 : SyntaxPos = SyntaxPos + 1
            With temp
                .Index = ItemIndex
                .DisplayName = "Help"
                .Switch = "?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = SyntaxPos
            End With
            ReDim Preserve .Item(ItemIndex)
            .Item(ItemIndex) = temp
            ' Count comes from the last index: there are six items, so it is 5 + 1 = 6.
            .Count = ItemIndex + 1
        End With
        InitializeNetshInterfaceIPAddNeighborsData = result
    End Function
End Module
