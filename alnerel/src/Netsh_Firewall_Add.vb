''' <summary>
''' Builds the menu for the firewall add command: three alternative subcommands (allowed program,
''' help and port opening), each placed in a newly grown slot of the returned collection. All three
''' share syntax position 4 because only one is picked, which is why ExtractDataOfSelectedItemOnly
''' is True. The two non-help entries get their child lists built right away, by calling the leaf
''' builders while this menu is built.
''' </summary>
Module Netsh_Firewall_Add

    Public Function InitializeNetshFirewallAddData() As MyCommandItemCollection

        InitializeNetshFirewallAddData.ExtractDataOfSelectedItemOnly = True
        InitializeNetshFirewallAddData.CurrentlySelectedItemIndex = -1

        Dim Ind As Integer = -1
        Dim sp As Integer = 4

        Ind += 1
        ' Fields are set directly on the new slot rather than through InitializeMyCommandItem, so
        ' any field not set here keeps the type's default.
        ReDim Preserve InitializeNetshFirewallAddData.Item(Ind)
        InitializeNetshFirewallAddData.Item(Ind).DisplayName = "Allowed program"
        InitializeNetshFirewallAddData.Item(Ind).SyntaxPosition = sp
        InitializeNetshFirewallAddData.Item(Ind).Switch = "allowedprogram"
        InitializeNetshFirewallAddData.Item(Ind).Index = Ind
        InitializeNetshFirewallAddData.Item(Ind).SubCommandsCollection = Netsh_Firewall_Add_AllowedProgram.InitializeNetshFirewallAddAllowedProgramData()

        Ind += 1
        ReDim Preserve InitializeNetshFirewallAddData.Item(Ind)
        InitializeNetshFirewallAddData.Item(Ind).DisplayName = "Help"
        InitializeNetshFirewallAddData.Item(Ind).SyntaxPosition = sp
        ' Help here uses "?" and has no IsHelpItem flag or background colour, unlike the "/?" help
        ' items in the leaf lists.
        InitializeNetshFirewallAddData.Item(Ind).Switch = "?"
        InitializeNetshFirewallAddData.Item(Ind).Index = Ind
        InitializeNetshFirewallAddData.Item(Ind).ExecuteOnDBLClick = True

        Ind += 1
        ReDim Preserve InitializeNetshFirewallAddData.Item(Ind)
        InitializeNetshFirewallAddData.Item(Ind).DisplayName = "Port opening"
        InitializeNetshFirewallAddData.Item(Ind).SyntaxPosition = sp
        InitializeNetshFirewallAddData.Item(Ind).Switch = "portopening"
        InitializeNetshFirewallAddData.Item(Ind).Index = Ind
        ' The port-opening child list starts its syntax positions at 5, one after this menu's 4.
        InitializeNetshFirewallAddData.Item(Ind).SubCommandsCollection = Firewall_Add_PortOpening.InitializeNetshFirewallAddPortOpeningData()
         
        ' Three items with last index 2, so Count is 3.
        InitializeNetshFirewallAddData.Count = Ind + 1

    End Function

End Module
