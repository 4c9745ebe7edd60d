''' <summary>
''' Builds the set submenu of the DHCPv6 server tree: seven entries at syntax position 7, one deeper
''' than the parent menu's 6. Each entry is appended by growing the array one slot with ReDim
''' Preserve and filling that slot. An entry that leads on gets its sub-collection from a builder
''' called in place, so this function also builds the option value and DNS config forms. The count
''' is taken from the final index before returning.
''' </summary>
Module DHCP_Server_V6_Set
    Public Function InitializeNetshDHCPServerV6SetData() As MyCommandItemCollection
        InitializeNetshDHCPServerV6SetData.ExtractDataOfSelectedItemOnly = True
        ' -1 lies outside the valid index range of 0 to Count minus 1, so no entry starts out
        ' selected.
        InitializeNetshDHCPServerV6SetData.CurrentlySelectedItemIndex = -1 'primera cosa que se muestra
        ' Starting at -1 makes the first increment yield index 0, keeping Index equal to the array
        ' position.
        Dim int32Count As Int32 = -1
        Dim SyntaxPosition As Int32 = 7

        int32Count += 1
        ReDim Preserve InitializeNetshDHCPServerV6SetData.Item(int32Count)
        InitializeNetshDHCPServerV6SetData.Item(int32Count).DisplayName = "option value"
        InitializeNetshDHCPServerV6SetData.Item(int32Count).SyntaxPosition = SyntaxPosition
        InitializeNetshDHCPServerV6SetData.Item(int32Count).Switch = "optionvalue"
        InitializeNetshDHCPServerV6SetData.Item(int32Count).Index = int32Count
        ' Option value and DNS config lead to leaf forms that are flagged end of branch and
        ' collect every item's data rather than only the selected one.
        InitializeNetshDHCPServerV6SetData.Item(int32Count).SubCommandsCollection = InitializeNetshDHCPServerV6SetOptionValueData()

        int32Count += 1
        ReDim Preserve InitializeNetshDHCPServerV6SetData.Item(int32Count)
        InitializeNetshDHCPServerV6SetData.Item(int32Count).DisplayName = "DNS config"
        ' Only this entry carries a Description, and the others leave the field unset.
        InitializeNetshDHCPServerV6SetData.Item(int32Count).Description = "Set the dynamic update properties for use by the current DHCP"
        InitializeNetshDHCPServerV6SetData.Item(int32Count).SyntaxPosition = SyntaxPosition
        InitializeNetshDHCPServerV6SetData.Item(int32Count).Switch = "dnsconfig"
        InitializeNetshDHCPServerV6SetData.Item(int32Count).Index = int32Count
        InitializeNetshDHCPServerV6SetData.Item(int32Count).SubCommandsCollection = InitializeNetshDHCPServerV6SetDNSConfigData()

        int32Count += 1
        ReDim Preserve InitializeNetshDHCPServerV6SetData.Item(int32Count)
        InitializeNetshDHCPServerV6SetData.Item(int32Count).DisplayName = "bindings"
        InitializeNetshDHCPServerV6SetData.Item(int32Count).SyntaxPosition = SyntaxPosition
        InitializeNetshDHCPServerV6SetData.Item(int32Count).Switch = "bindings"
        InitializeNetshDHCPServerV6SetData.Item(int32Count).Index = int32Count
        ' Bindings, user class and vendor class both run on double click and open a
        ' sub-collection, unlike option value, DNS config and name protection, which only open
        ' one.
        InitializeNetshDHCPServerV6SetData.Item(int32Count).ExecuteOnDBLClick = True
        InitializeNetshDHCPServerV6SetData.Item(int32Count).SubCommandsCollection = InitializeNetshDHCPV4SetBindingsData()

        int32Count += 1
        ReDim Preserve InitializeNetshDHCPServerV6SetData.Item(int32Count)
        InitializeNetshDHCPServerV6SetData.Item(int32Count).DisplayName = "user class"
        InitializeNetshDHCPServerV6SetData.Item(int32Count).SyntaxPosition = SyntaxPosition
        InitializeNetshDHCPServerV6SetData.Item(int32Count).Switch = "userclass"
        InitializeNetshDHCPServerV6SetData.Item(int32Count).Index = int32Count
        InitializeNetshDHCPServerV6SetData.Item(int32Count).ExecuteOnDBLClick = True
        InitializeNetshDHCPServerV6SetData.Item(int32Count).SubCommandsCollection = InitializeNetshDHCPV4SetUserClassData()

        int32Count += 1
        ReDim Preserve InitializeNetshDHCPServerV6SetData.Item(int32Count)
        InitializeNetshDHCPServerV6SetData.Item(int32Count).DisplayName = "vendor class"
        InitializeNetshDHCPServerV6SetData.Item(int32Count).SyntaxPosition = SyntaxPosition
        InitializeNetshDHCPServerV6SetData.Item(int32Count).Switch = "vendorclass"
        InitializeNetshDHCPServerV6SetData.Item(int32Count).Index = int32Count
        InitializeNetshDHCPServerV6SetData.Item(int32Count).ExecuteOnDBLClick = True
        InitializeNetshDHCPServerV6SetData.Item(int32Count).SubCommandsCollection = InitializeNetshDHCPV4SetUserClassData()

        int32Count += 1
        ReDim Preserve InitializeNetshDHCPServerV6SetData.Item(int32Count)
        InitializeNetshDHCPServerV6SetData.Item(int32Count).DisplayName = "name protection"
        InitializeNetshDHCPServerV6SetData.Item(int32Count).SyntaxPosition = SyntaxPosition
        InitializeNetshDHCPServerV6SetData.Item(int32Count).Switch = "nameprotection"
        InitializeNetshDHCPServerV6SetData.Item(int32Count).Index = int32Count
        InitializeNetshDHCPServerV6SetData.Item(int32Count).SubCommandsCollection = InitializeNetshDHCPV4SetNameProtectionData()

        int32Count += 1
        ReDim Preserve InitializeNetshDHCPServerV6SetData.Item(int32Count)
        InitializeNetshDHCPServerV6SetData.Item(int32Count).DisplayName = "Help"
        InitializeNetshDHCPServerV6SetData.Item(int32Count).SyntaxPosition = SyntaxPosition
        InitializeNetshDHCPServerV6SetData.Item(int32Count).Switch = "help"
        InitializeNetshDHCPServerV6SetData.Item(int32Count).Index = int32Count
        ' Help has no sub-collection and relies on double click alone, like the list and Help
        ' entries one level up.
        InitializeNetshDHCPServerV6SetData.Item(int32Count).ExecuteOnDBLClick = True

        ' Seven entries end at index 6, so Count becomes 7.
        InitializeNetshDHCPServerV6SetData.Count = int32Count + 1
        Return InitializeNetshDHCPServerV6SetData
    End Function
End Module
