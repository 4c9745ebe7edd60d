Option Strict On
Option Explicit On

Module Routing_IP_NAT_Set_Interface
    ''' <summary>
    ''' Parameter list for setting NAT on an interface. It has a required name and an optional mode.
    ''' </summary>
    Public Function InitializeNetshRoutingIPNATSetInterfaceData() As MyCommandItemCollection
        ' As in the global list, the With block fills the function's return value directly.
        With InitializeNetshRoutingIPNATSetInterfaceData
            ' Count 3 is the name, the mode and Help, which matches ReDim .Item(2) with slots 0 to
            ' 2.
            .Count = 3
            ReDim .Item(2)
            .ExtractDataOfSelectedItemOnly = False
            ' IsEndOfBranch True marks this list as the last level of its command path, the same
            ' as in every other NAT list here.
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh routing IP NAT Set Interface"


            With .Item(0)
                .Index = 0
                .DisplayName = "Interface Name"
                .Switch = "name="
                .SharedValuesGroupIndex = 43

                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                ' Every Interface Name field in these lists sets BrowseDialogType to NicName,
                ' along with shared group 43.
                .BrowseDialogType = Declarations.BrowseDialogTypeStruct.NicName
                ' Only the name is marked required. The mode field sets no IsRequired, so it may
                ' be left empty.
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True

                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With

            With .Item(1)
                .Index = 1
                .DisplayName = "Mode"
                .Switch = "mode="

                ' The mode is chosen from the six combo entries below, and each entry's Switch
                ' holds the keyword that goes after "mode=".
                .InputControlType = InputControlTypeEnum.TextAndComboBox
                .AutoQuote = True

                ' Six modes in slots 0 to 5. Count must stay one more than the ReDim bound.
                .ComboBoxItems.Count = 6
                ReDim .ComboBoxItems.Item(5)
                With .ComboBoxItems.Item(0)
                    .DisplayName = "Full"
                    .Switch = "full"
                End With
                With .ComboBoxItems.Item(1)
                    .DisplayName = "Address Only"
                    ' The label "Address Only" has a space, but its keyword addressonly does not.
                    ' The same is true of the firewall variants.
                    .Switch = "addressonly"
                End With
                With .ComboBoxItems.Item(2)
                    .DisplayName = "Private"
                    .Switch = "private"
                End With
                With .ComboBoxItems.Item(3)
                    .DisplayName = "FullFirewall"
                    ' Switch values are lower-case keywords with no spaces, whatever the
                    ' DisplayName shows.
                    .Switch = "fullfirewall"
                End With
                With .ComboBoxItems.Item(4)
                    .DisplayName = "Address Only Firewall"
                    .Switch = "addressonlyfirewall"
                End With
                With .ComboBoxItems.Item(5)
                    .DisplayName = "Firewall only"
                    .Switch = "firewallonly"
                End With

                .ConcatenateTextValueToPrevText = True

                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                ' The mode at 8 follows the name at 7, and this list has no other fields.
                .SyntaxPosition = 8
            End With

            With .Item(2)
                .Index = 2
                .DisplayName = "Help"
                .Switch = "/?"
                ' As in the other lists, only Help responds to a double-click. The fields set no
                ' ExecuteOnDBLClick.
                .ExecuteOnDBLClick = True
                .PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Help at 9 follows the mode at 8.
                .SyntaxPosition = 9
            End With

        End With
    End Function
End Module
