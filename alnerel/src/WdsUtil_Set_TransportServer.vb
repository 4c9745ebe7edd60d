''' <summary>
''' Builds the leaf option list for /set-transportserver: progress and verbose check boxes, text
''' boxes for server, address range and ports, combo boxes for the address source and network
''' profile, and a trailing help item. Each option is prepared in the reusable node variable and
''' stored in a newly appended array slot at node_index. The shared counter
''' globalNextSyntaxPosition_ is advanced by one and copied to a local, which then increments once
''' per item. Only the local advances after that, so the parent's reset of the shared counter
''' governs the next sibling. Count is set after the help item so it covers all ten entries.
''' </summary>
Module WdsUtil_Set_TransportServer
    Function InitializeWdsUtilSetTransportServerData() As MyCommandItemCollection
        InitializeWdsUtilSetTransportServerData.ExtractDataOfSelectedItemOnly = False
        ' No item in this list gets a SubCommandsCollection, consistent with this end-of-branch
        ' flag.
        InitializeWdsUtilSetTransportServerData.IsEndOfBranch = True
        InitializeWdsUtilSetTransportServerData.CurrentlySelectedItemIndex = -1

        Dim node As New MyCommandItem
        Dim node_index As Integer = -1
        ' Example: with the shared counter at 3 after the parent's reset, it becomes 4 and the
        ' local starts at 4. The two check boxes still advance the local, so /server: gets 7, the
        ' later options 8 to 13, and help 14.
        globalNextSyntaxPosition_ += 1
        With InitializeWdsUtilSetTransportServerData
            Dim local_globalNextSyntaxPosition_ As Integer = globalNextSyntaxPosition_

            'add item
            node = InitializeMyCommandItem()
            node_index += 1
            ' Advanced even though this item uses a fixed position, so the items after it keep
            ' their numbering.
            local_globalNextSyntaxPosition_ += 1
            node.Index = node_index
            node.DisplayName = "Display progress status"
            node.Switch = "/progress"
            ' 65, 66 and 67 here match the /progress, /verbose and /server: items of the
            ' start-server list.
            node.SharedValuesGroupIndex = 65
            node.InputControlType = InputControlTypeEnum.CheckBox
            node.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            ' A fixed position rather than the running local, as is 3 for /verbose; both are lower
            ' than the 7 the first numbered item gets in the example above.
            node.SyntaxPosition = 2
            ReDim Preserve .Item(node_index)
            ' node is reassigned rather than modified for the next option, so this slot keeps the
            ' settings given above.
            .Item(node_index) = node

            'add item
            node = InitializeMyCommandItem()
            node_index += 1
            local_globalNextSyntaxPosition_ += 1
            node.Index = node_index
            node.DisplayName = "Display verbose output"
            node.Switch = "/verbose"
            node.SharedValuesGroupIndex = 66
            node.InputControlType = InputControlTypeEnum.CheckBox
            node.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            node.SyntaxPosition = 3
            ReDim Preserve .Item(node_index)
            .Item(node_index) = node

            'add item
            node = InitializeMyCommandItem()
            node_index += 1
            local_globalNextSyntaxPosition_ += 1
            node.Index = node_index
            node.DisplayName = "server name"
            node.Switch = "/server:"
            node.SharedValuesGroupIndex = 67
            node.InputControlType = InputControlTypeEnum.TextBox
            node.AutoQuote = True
            node.ConcatenateTextValueToPrevText = True
            node.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            node.SyntaxPosition = local_globalNextSyntaxPosition_
            ReDim Preserve .Item(node_index)
            .Item(node_index) = node

            'add item
            node = InitializeMyCommandItem()
            node_index += 1
            local_globalNextSyntaxPosition_ += 1
            node.Index = node_index
            node.DisplayName = "source of IPv4 addresses"
            node.Switch = "/obtainipv4from:"
            node.InputControlType = InputControlTypeEnum.ComboBox
            node.ForceTextValueColorToSwitchColor = True
            ' In every combo in this file, a call with both flags True comes before the option
            ' values. Each value then takes the result of a call with both flags False, so keep
            ' that order when adding options.
            IncrementComboIndex(True, True)
            SetComboBoxData(node.ComboBoxItems, "DHCP", "dhcp", IncrementComboIndex(False, False))
            ' The value "range" is the one named in the /start: and /end: dependency policies
            ' below, so renaming it must be mirrored there.
            SetComboBoxData(node.ComboBoxItems, "range", "range", IncrementComboIndex(False, False))
            node.ConcatenateTextValueToPrevText = True
            node.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            node.SyntaxPosition = local_globalNextSyntaxPosition_
            ReDim Preserve .Item(node_index)
            .Item(node_index) = node

            'add item
            node = InitializeMyCommandItem()
            node_index += 1
            local_globalNextSyntaxPosition_ += 1
            node.Index = node_index
            node.DisplayName = "Starting IPv4 address"
            node.Switch = "/start:"
            ' The policy string names the /obtainipv4from: switch with its "range" value; /end:
            ' carries the identical string, so change both together.
            node.DependencyPolicies = "/obtainipv4from:range^13~2"
            node.InputControlType = InputControlTypeEnum.TextBox
            node.AutoQuote = True
            node.ConcatenateTextValueToPrevText = True
            node.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            node.SyntaxPosition = local_globalNextSyntaxPosition_
            ReDim Preserve .Item(node_index)
            .Item(node_index) = node

            'add item
            node = InitializeMyCommandItem()
            node_index += 1
            local_globalNextSyntaxPosition_ += 1
            node.Index = node_index
            node.DisplayName = "Ending IPv4 address"
            node.Switch = "/end:"
            node.DependencyPolicies = "/obtainipv4from:range^13~2"
            node.InputControlType = InputControlTypeEnum.TextBox
            node.AutoQuote = True
            node.ConcatenateTextValueToPrevText = True
            node.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            node.SyntaxPosition = local_globalNextSyntaxPosition_
            ReDim Preserve .Item(node_index)
            .Item(node_index) = node

            'add item
            node = InitializeMyCommandItem()
            node_index += 1
            local_globalNextSyntaxPosition_ += 1
            node.Index = node_index
            node.DisplayName = "Starting Port"
            node.Switch = "/startport:"
            node.InputControlType = InputControlTypeEnum.TextBox
            node.AutoQuote = True
            node.ConcatenateTextValueToPrevText = True
            node.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            node.SyntaxPosition = local_globalNextSyntaxPosition_
            ReDim Preserve .Item(node_index)
            .Item(node_index) = node

            'add item
            node = InitializeMyCommandItem()
            node_index += 1
            local_globalNextSyntaxPosition_ += 1
            node.Index = node_index
            node.DisplayName = "Ending port"
            node.Switch = "/endport:"
            node.InputControlType = InputControlTypeEnum.TextBox
            node.AutoQuote = True
            node.ConcatenateTextValueToPrevText = True
            node.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            node.SyntaxPosition = local_globalNextSyntaxPosition_
            ReDim Preserve .Item(node_index)
            .Item(node_index) = node

            'add item
            node = InitializeMyCommandItem()
            node_index += 1
            local_globalNextSyntaxPosition_ += 1
            node.Index = node_index
            node.DisplayName = "network profile to be used"
            node.Switch = "/profile:"
            node.InputControlType = InputControlTypeEnum.ComboBox
            ' Same ordering as the address-source combo: the (True, True) call first, then one
            ' (False, False) call per option.
            IncrementComboIndex(True, True)
            SetComboBoxData(node.ComboBoxItems, "10Mbps", "10Mbps", IncrementComboIndex(False, False))
            SetComboBoxData(node.ComboBoxItems, "100Mbps", "100Mbps", IncrementComboIndex(False, False))
            SetComboBoxData(node.ComboBoxItems, "1Gbps", "1Gbps", IncrementComboIndex(False, False))
            SetComboBoxData(node.ComboBoxItems, "Custom", "Custom", IncrementComboIndex(False, False))
            node.ConcatenateTextValueToPrevText = True
            node.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            node.SyntaxPosition = local_globalNextSyntaxPosition_
            ReDim Preserve .Item(node_index)
            .Item(node_index) = node

            'Help
            Dim node_help As New MyCommandItem
            node_index += 1
            local_globalNextSyntaxPosition_ += 1
            node_help.Index = node_index
            node_help.DisplayName = "Help"
            node_help.Switch = "/?"
            node_help.ExecuteOnDBLClick = True
            node_help.PermanentBgColor = globalHelpItemBackgroundColoR_
            node_help.IsHelpItem = True
            ' Takes the last running position (14 in the example), after every option.
            node_help.SyntaxPosition = local_globalNextSyntaxPosition_
            ReDim Preserve .Item(node_index)
            .Item(node_index) = node_help

            ' Nine options plus help leave node_index at 9, giving Count 10.
            .Count = node_index + 1
        End With

    End Function
End Module
