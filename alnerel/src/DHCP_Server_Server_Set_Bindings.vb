''' <summary>
''' Builds and returns a new leaf collection of four command items for a server's interface binding
''' setting: the shared target-server box, a text box for the interface's friendly name, an
''' Enable/Disable mode combo box, and a Help switch. Items are appended one at a time by growing
''' the array, so each array slot matches its Index, while a second counter assigns syntax
''' positions.
''' </summary>
Module DHCP_Server_Server_Set_Bindings
    Public Function InitializeNetshDHCPServerServerSetBindingsData() As MyCommandItemCollection
        Dim subCommandItem As New MyCommandItem
        Dim subCommandsCollection As New MyCommandItemCollection
        With subCommandsCollection
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim subItemIndeX As Integer = -1
            ' Starting at 5, this counter reaches 6 on the target-server step, which uses fixed
            ' position 4 instead, so the friendly name gets 7, mode gets 8 and Help gets 9.
            Dim seQuencialIndeX As Integer = 5

            subCommandItem = InitializeMyCommandItem()

            subItemIndeX += 1
            seQuencialIndeX += 1
            With subCommandItem
                .Index = subItemIndeX
                .DisplayName = "target server"
                .SharedValuesGroupIndex = NetcommandsShareValuesGroupNo.SVG_TARGET_SERVER
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 4
            End With
            ' Preserve keeps the earlier items as the array grows by one slot per item.
            ReDim Preserve .Item(subItemIndeX)
            .Item(subItemIndeX) = subCommandItem

            '=====================================================
            subCommandItem = InitializeMyCommandItem()

            subItemIndeX += 1
            seQuencialIndeX += 1
            With subCommandItem
                .Index = subItemIndeX
                .DisplayName = "Friendly name of interface"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_4_BackgroundColoR_
                .SyntaxPosition = seQuencialIndeX
            End With
            ReDim Preserve .Item(subItemIndeX)
            .Item(subItemIndeX) = subCommandItem

            '=====================================================
            subCommandItem = InitializeMyCommandItem()

            subItemIndeX += 1
            seQuencialIndeX += 1
            With subCommandItem
                .Index = subItemIndeX
                .DisplayName = "mode"
                .InputControlType = InputControlTypeEnum.ComboBox
                .AutoQuote = True
                ' IncrementComboIndex runs once with (True, True) before the two entries, and each
                ' entry takes its index argument from a further call with (False, False).
                IncrementComboIndex(True, True)
                SetComboBoxData(.ComboBoxItems, "Enable", "enable", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "Disable", "disable", IncrementComboIndex(False, False))
                .ForceTextValueColorToSwitchColor = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = seQuencialIndeX
            End With
            ReDim Preserve .Item(subItemIndeX)
            .Item(subItemIndeX) = subCommandItem

            ' Help is built with New instead of InitializeMyCommandItem and uses the switch "?"
            ' rather than "/?".
            Dim optionalSubCommandItem As New MyCommandItem
            With optionalSubCommandItem
                subItemIndeX += 1
                seQuencialIndeX += 1
                .Index = subItemIndeX
                .DisplayName = "Help"
                .Switch = "?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = seQuencialIndeX
            End With
            ReDim Preserve .Item(subItemIndeX)
            .Item(subItemIndeX) = optionalSubCommandItem
            ' Three increments from -1 leave the last slot at 3, so Count becomes 4, matching the
            ' array length.
            .Count = subItemIndeX + 1

            Return subCommandsCollection
        End With
    End Function 'InitializeNetshDHCPServerServerSetBindingsData
End Module
