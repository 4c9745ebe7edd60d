''' <summary>
''' Builds the menu level of subcommands that follow netsh firewall set, returning a collection in
''' which each entry carries a switch word and, apart from Help, a nested collection made by calling
''' another module's initializer. Every nested collection is therefore built eagerly during this one
''' call. ExtractDataOfSelectedItemOnly is set, so only the single entry the user picks is meant to
''' contribute, and every entry sits at the same syntax position.
''' </summary>
Module Netsh_Firewall_Set
    Public Function InitializeNetshFirewallSetData() As alnerel.MyCommandItemCollection
        With InitializeNetshFirewallSetData
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            ' index starts at -1 and is bumped before each ReDim Preserve, so the first entry
            ' lands in slot 0, each Index field equals its array position, and the array ends
            ' exactly at the last entry written.
            Dim index As Integer = -1
            ' All entries at this level share position 4. The leaf builders also start from 4 but
            ' increment before their first parameter, so their parameters begin at 5.
            Dim syntaxPosition As Integer = 4

            index += 1
            ReDim Preserve .Item(index)
            .Item(index).DisplayName = "Allowed program"
            .Item(index).SyntaxPosition = syntaxPosition
            .Item(index).Switch = "allowedprogram"
            .Item(index).Index = index
            ' Entries at this level are written field by field straight into the array, without
            ' InitializeMyCommandItem, so any field not set here keeps its default.
            .Item(index).SubCommandsCollection = Netsh_Firewall_Add_AllowedProgram.InitializeNetshFirewallAddAllowedProgramData()

            index += 1
            ReDim Preserve .Item(index)
            .Item(index).DisplayName = "Help"
            .Item(index).SyntaxPosition = syntaxPosition
            .Item(index).Switch = "?"
            .Item(index).Index = index
            ' Help has no SubCommandsCollection; it is marked to run on double-click instead of
            ' opening a further level.
            .Item(index).ExecuteOnDBLClick = True

            index += 1
            ReDim Preserve .Item(index)
            .Item(index).DisplayName = "ICMP setting"
            ' Only some entries get a FullName alongside the short DisplayName; the rest leave it
            ' unset.
            .Item(index).FullName = "Internet Control Message Protocol Configuration"
            .Item(index).SyntaxPosition = syntaxPosition
            .Item(index).Switch = "icmpsetting"
            .Item(index).Index = index
            .Item(index).SubCommandsCollection = Netsh_Firewall_Set_ICMPSetting.InitializeNetshFirewallSetICMPSettingData()

            index += 1
            ReDim Preserve .Item(index)
            .Item(index).DisplayName = "Logging"
            .Item(index).SyntaxPosition = syntaxPosition
            .Item(index).Switch = "logging"
            .Item(index).Index = index
            .Item(index).SubCommandsCollection = Netsh_Firewall_Set_Logging.InitializeNetshFirewallSetLoggingData()

            index += 1
            ReDim Preserve .Item(index)
            .Item(index).DisplayName = "Mcast bcast rsp"
            .Item(index).FullName = "Multicast/Broadcast Response Configuration."
            .Item(index).SyntaxPosition = syntaxPosition
            .Item(index).Switch = "multicastbroadcastresponse"
            .Item(index).Index = index
            .Item(index).SubCommandsCollection = Netsh_Firewall_Set_McastBcastRsp.InitializeNetshFirewallSetMcastBcastRspData()

            index += 1
            ReDim Preserve .Item(index)
            .Item(index).DisplayName = "Notifications"
            .Item(index).SyntaxPosition = syntaxPosition
            .Item(index).Switch = "notifications"
            .Item(index).Index = index
            .Item(index).SubCommandsCollection = Netsh_Firewall_Set_Notifications.InitializeNetshFirewallSetNotificationsData()

            index += 1
            ReDim Preserve .Item(index)
            .Item(index).DisplayName = "OP mode"
            .Item(index).FullName = "Firewall Operational State"
            .Item(index).SyntaxPosition = syntaxPosition
            .Item(index).Switch = "opmode"
            .Item(index).Index = index
            .Item(index).SubCommandsCollection = Netsh_Firewall_Set_OPMode.InitializeNetshFirewallSetOPModeData()

            index += 1
            ReDim Preserve .Item(index)
            .Item(index).DisplayName = "Port opening"
            .Item(index).SyntaxPosition = syntaxPosition
            .Item(index).Switch = "portopening"
            .Item(index).Index = index
            .Item(index).SubCommandsCollection = Netsh_Firewall_Set_PortOpening.InitializeNetshFirewallSetPortOpeningData()

            index += 1
            ReDim Preserve .Item(index)
            .Item(index).DisplayName = "Service"
            .Item(index).SyntaxPosition = syntaxPosition
            .Item(index).Switch = "service"
            .Item(index).Index = index
            .Item(index).SubCommandsCollection = Netsh_Firewall_Set_Service.InitializeNetshFirewallSetServiceData()

            ' Count comes from the last index: nine entries end at index 8, giving 9. A new entry
            ' must therefore be added above this line, but it needs no other bookkeeping.
            .Count = index + 1

        End With
    End Function
End Module
