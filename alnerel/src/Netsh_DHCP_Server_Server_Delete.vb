Module NETSH_DHCP_Server_Server_Delete
    ''' <summary>
    ''' Builds the seven subcommands under the delete menu for the server at parentIndeX_. Each
    ''' child initializer reaches back into this collection by a literal slot number, so a slot must
    ''' not move unless the matching child path moves too.
    ''' </summary>
    Public Function InitializeNetshDHCPServerServerDeleteData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '              Netsh DHCP Server Server Delete Data Group Definitions'
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection
            ' ReDim without Preserve replaces the array, leaving slots 0 to 6 empty until they are
            ' set below. Count on the next line must stay one more than this upper bound.
            ReDim .Item(6)
            .Count = 7 'We should reset the count here, fellows.
            .ExtractDataOfSelectedItemOnly = True ' Meaning, extract the sub strings also
            .CurrentlySelectedItemIndex = -1 ' -1 means, not selected,none of the items are highlited or currently selected
            .Item(0).DisplayName = "Class"
            .Item(0).Switch = "Class"
            ' All seven entries share syntax position 6, since only one of them is picked at a
            ' time.
            .Item(0).SyntaxPosition = 6
            .Item(0).Index = 0
            ' Called after this slot's fields are set, so it fills the sub collection of a slot
            ' that already exists.
            InitializeNetshDHCPServerServerDeleteClassData(parentIndeX_)
            .Item(1).DisplayName = "DNS credentials"
            .Item(1).Switch = "dnscredentials"
            .Item(1).SyntaxPosition = 6
            .Item(1).Index = 1
            InitializeNetshDHCPServerServerDeletednscredentialsData(parentIndeX_)
            .Item(2).DisplayName = "Multicast scope"
            .Item(2).FullName = "Multicast Scope"
            .Item(2).Switch = "MScope"
            .Item(2).SyntaxPosition = 6
            .Item(2).Index = 2
            InitializeNetshDHCPServerServerDeleteMScopeData(parentIndeX_)
            .Item(3).DisplayName = "Option definition"
            .Item(3).Switch = "OptionDef"
            .Item(3).SyntaxPosition = 6
            .Item(3).Index = 3
            InitializeNetshDHCPServerServerDeleteOptionDefinitionData(parentIndeX_)
            .Item(4).DisplayName = "Option value"
            .Item(4).Switch = "OptionValue"
            .Item(4).SyntaxPosition = 6
            .Item(4).Index = 4
            InitializeNetshDHCPServerServerDeleteOptionValueData(parentIndeX_)
            .Item(5).DisplayName = "Scope"
            .Item(5).Switch = "Scope"
            .Item(5).SyntaxPosition = 6
            .Item(5).Index = 5
            ' The scope initializer uses Item(5) in its own path, which matches this slot.
            InitializeNetshDHCPServerServerDeleteScopeData(parentIndeX_)
            .Item(6).DisplayName = "Super scope"
            .Item(6).Switch = "SuperScope"
            .Item(6).SyntaxPosition = 6
            .Item(6).Index = 6
            ' The superscope initializer uses Item(6) in its own path, which matches this slot.
            InitializeNetshDHCPServerServerDeleteSuperscopeData(parentIndeX_)
        End With
    End Function
End Module

Module NETSH_DHCP_Server_Server_Delete_Scope
    ''' <summary>
    ''' Fills the scope delete branch at slot 5. IsEndOfBranch marks these items as the last level,
    ''' with no further menus below.
    ''' </summary>
    Public Function InitializeNetshDHCPServerServerDeleteScopeData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(5).SubCommandsCollection
            .Count = 4 'We should reset the count here, fellows.
            .ExtractDataOfSelectedItemOnly = False ' Meaning, DONT extract the sub strings also
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1 ' -1 means, not selected,none of the items are highlited or currently selected
            .ParentName = "Netsh DHCP Server Delete Scope"
            ' Without Preserve this drops any items left from an earlier call, so the branch is
            ' rebuilt from nothing each time. Four slots, 0 to 3, match Count = 4 above.
            ReDim .Item(3)
            ' Server Selection from ComboBox needs to be populated before this begins to run'
            ' in order to Prefil the Selected Server Name, in this['b r a n c h ']'
            ' this is gonna be our first Switch,since it does not have a distiguishing DisplayName to identify the switch,in our module
            .Item(0).Index = 0
            .Item(0).DisplayName = "Target server"
            .Item(0).InputControlType = alnerel.Declarations.InputControlTypeEnum.TextBox
            ' This uses the same shared group of server names as the other delete branches, so one
            ' list of servers feeds every target server box.
            .Item(0).SharedValuesGroupIndex = alnerel.NetcommandsShareValuesGroupNo.SVG_TARGET_SERVER ' Server Names Values Shared
            .Item(0).AutoQuote = True
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Position 4 comes before the subcommand switch at position 6 from the parent menu.
            ' The remaining items follow it at 7 and up.
            .Item(0).SyntaxPosition = 4
            '///////////////////////////////////////////////////////////////////////////////////////////////////////////////////
            .Item(1).Index = 1
            .Item(1).DisplayName = "Scope Address"
            .Item(1).InputControlType = alnerel.Declarations.InputControlTypeEnum.TextBox
            ' The scope address is required, and the target server is not.
            .Item(1).IsRequired = True
            .Item(1).AutoQuote = True
            .Item(1).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(1).SyntaxPosition = 7

            '///////////////////////////////////////////////////////////////////////////////////////////////////////////////////
            .Item(2).Index = 2
            .Item(2).DisplayName = "Force Flag"
            .Item(2).IsRequired = True
            .Item(2).InputControlType = alnerel.Declarations.InputControlTypeEnum.ComboBox
            .Item(2).SyntaxPosition = 8
            ' these are the combo items we want to populate the combobox with
            ReDim .Item(2).ComboBoxItems.Item(1)
            .Item(2).ComboBoxItems.Count = 2
            .Item(2).ComboBoxItems.Item(0).DisplayName = "DHCPNoForce"
            ' The switch text is upper case, while the display name keeps mixed case.
            .Item(2).ComboBoxItems.Item(0).Switch = "DHCPNOFORCE"
            .Item(2).ComboBoxItems.Item(1).DisplayName = "DHCPFullForce"
            .Item(2).ComboBoxItems.Item(1).Switch = "DHCPFULLFORCE"
            .Item(2).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////
            .Item(3).Index = 3
            .Item(3).DisplayName = "Help"
            .Item(3).Switch = "/?"
            .Item(3).ExecuteOnDBLClick = True
            .Item(3).IsHelpItem = True
            .Item(3).PermanentBgColor = globalHelpItemBackgroundColoR_
            ' Help takes the highest position, so it sorts after every other item in the branch.
            .Item(3).SyntaxPosition = 9
        End With
    End Function
End Module


Module NETSH_DHCP_Server_Server_Delete_Superscope
    ''' <summary>
    ''' Fills the superscope delete branch at slot 6 with three items: target server, name and help.
    ''' </summary>
    Public Function InitializeNetshDHCPServerServerDeleteSuperscopeData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(6).SubCommandsCollection
            .Count = 3 'We should reset the count here, fellows.
            .ExtractDataOfSelectedItemOnly = False ' Meaning, DONT extract the sub strings also
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1 ' -1 means, not selected,none of the items are highlited or currently selected
            .ParentName = "Netsh DHCP Server Delete Superscope"
            ' Three slots, 0 to 2, match Count = 3 above.
            ReDim .Item(2)
            ' Server Selection from ComboBox needs to be populated before this begins to run'
            ' in order to Prefil the Selected Server Name, in this['b r a n c h ']'
            ' this is gonna be our first Switch,since it does not have a distiguishing DisplayName to identify the switch,in our module
            .Item(0).Index = 0
            .Item(0).DisplayName = "Target server"
            .Item(0).InputControlType = alnerel.Declarations.InputControlTypeEnum.TextBox
            .Item(0).SharedValuesGroupIndex = alnerel.NetcommandsShareValuesGroupNo.SVG_TARGET_SERVER ' Server Names Values Shared
            .Item(0).AutoQuote = True
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(0).SyntaxPosition = 4
            '///////////////////////////////////////////////////////////////////////////////////////////////////////////////////

            .Item(1).Index = 1
            .Item(1).DisplayName = "Name"
            .Item(1).InputControlType = alnerel.Declarations.InputControlTypeEnum.TextBox
            .Item(1).IsRequired = True
            .Item(1).AutoQuote = True
            .Item(1).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(1).SyntaxPosition = 7

            '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////
            .Item(2).Index = 2
            .Item(2).DisplayName = "Help"
            .Item(2).Switch = "/?"
            .Item(2).ExecuteOnDBLClick = True
            .Item(2).IsHelpItem = True
            .Item(2).PermanentBgColor = globalHelpItemBackgroundColoR_
            ' Position 8 is one past the name item, so help stays last.
            .Item(2).SyntaxPosition = 8
        End With
    End Function
End Module

Module NETSH_DHCP_Server_Server_Delete_OptionValue
    ''' <summary>
    ''' Fills the option value delete branch at slot 4. It is the only branch here with both vendor
    ''' and user class items.
    ''' </summary>
    Public Function InitializeNetshDHCPServerServerDeleteOptionValueData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(4).SubCommandsCollection
            .Count = 5 'We should reset the count here, fellows.
            .ExtractDataOfSelectedItemOnly = False ' Meaning, DONT extract the sub strings also
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1 ' -1 means, not selected,none of the items are highlited or currently selected
            .ParentName = "Netsh DHCP Server Delete OptionValue"
            ' Five slots, 0 to 4, match Count = 5 above.
            ReDim .Item(4)
            ' Server Selection from ComboBox needs to be populated before this begins to run'
            ' in order to Prefil the Selected Server Name, in this['b r a n c h ']'
            ' this is gonna be our first Switch,since it does not have a distiguishing DisplayName to identify the switch,in our module
            .Item(0).Index = 0
            .Item(0).DisplayName = "Target server"
            .Item(0).InputControlType = alnerel.Declarations.InputControlTypeEnum.TextBox
            .Item(0).SharedValuesGroupIndex = alnerel.NetcommandsShareValuesGroupNo.SVG_TARGET_SERVER ' Server Names Values Shared
            .Item(0).AutoQuote = True
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(0).SyntaxPosition = 4
            '///////////////////////////////////////////////////////////////////////////////////////////////////////////////////
            .Item(1).Index = 1
            .Item(1).DisplayName = "Option Code"
            .Item(1).InputControlType = alnerel.Declarations.InputControlTypeEnum.TextBox
            .Item(1).IsRequired = True
            .Item(1).AutoQuote = True
            .Item(1).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(1).SyntaxPosition = 7
            .Item(2).Index = 2
            .Item(2).DisplayName = "Vendor Class Name"
            .Item(2).Switch = "vendor="
            .Item(2).InputControlType = alnerel.Declarations.InputControlTypeEnum.TextBox
            .Item(2).AutoQuote = True
            ' The vendor and user class items use group 2 colour, which sets them apart from the
            ' group 1 items.
            .Item(2).PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            ' The switch ends in "=", and this flag joins the value onto the text before it.
            .Item(2).ConcatenateTextValueToPrevText = True
            .Item(2).SyntaxPosition = 8
            .Item(3).Index = 3
            .Item(3).DisplayName = "User Class Name"
            .Item(3).Switch = "user="
            .Item(3).AutoQuote = True
            .Item(3).InputControlType = alnerel.Declarations.InputControlTypeEnum.TextBox
            .Item(3).PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .Item(3).ConcatenateTextValueToPrevText = True
            ' The user class takes position 9, right after the vendor class at 8, so help moves up
            ' to 10.
            .Item(3).SyntaxPosition = 9
            '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////
            .Item(4).Index = 4
            .Item(4).DisplayName = "Help"
            .Item(4).Switch = "/?"
            .Item(4).ExecuteOnDBLClick = True
            .Item(4).IsHelpItem = True
            .Item(4).PermanentBgColor = globalHelpItemBackgroundColoR_
            .Item(4).SyntaxPosition = 10
        End With
    End Function
End Module

Module NETSH_DHCP_Server_Server_Delete_OptionDef
    ''' <summary>
    ''' Fills the option definition delete branch at slot 3. It is like the option value branch but
    ''' has no user class item.
    ''' </summary>
    Public Function InitializeNetshDHCPServerServerDeleteOptionDefinitionData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        With NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(1).SubCommandsCollection.Item(3).SubCommandsCollection
            .Count = 4 'We should reset the count here, fellows.
            .ExtractDataOfSelectedItemOnly = False ' Meaning, DONT extract the sub strings also
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1 ' -1 means, not selected,none of the items are highlited or currently selected
            .ParentName = "Netsh DHCP Server Delete OptionDef"
            ' Four slots, 0 to 3, match Count = 4 above.
            ReDim .Item(3)
            ' Server Selection from ComboBox needs to be populated before this begins to run'
            ' in order to Prefil the Selected Server Name, in this['b r a n c h ']'
            ' this is gonna be our first Switch,since it does not have a distiguishing DisplayName to identify the switch,in our module
            .Item(0).Index = 0
            .Item(0).DisplayName = "Target server"
            .Item(0).InputControlType = alnerel.Declarations.InputControlTypeEnum.TextBox
            .Item(0).SharedValuesGroupIndex = alnerel.NetcommandsShareValuesGroupNo.SVG_TARGET_SERVER ' Server Names Values Shared
            .Item(0).AutoQuote = True
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(0).SyntaxPosition = 4
            '///////////////////////////////////////////////////////////////////////////////////////////////////////////////////
            .Item(1).Index = 1
            .Item(1).DisplayName = "Option Code"
            .Item(1).InputControlType = alnerel.Declarations.InputControlTypeEnum.TextBox
            .Item(1).IsRequired = True
            .Item(1).AutoQuote = True
            .Item(1).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(1).SyntaxPosition = 7
            .Item(2).Index = 2
            .Item(2).DisplayName = "Vendor Class Name"
            .Item(2).Switch = "vendor="
            .Item(2).InputControlType = alnerel.Declarations.InputControlTypeEnum.TextBox
            .Item(2).AutoQuote = True
            .Item(2).PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            ' The vendor value is joined onto the text before it, the same as in the option value
            ' branch.
            .Item(2).ConcatenateTextValueToPrevText = True
            .Item(2).SyntaxPosition = 8
            '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////
            .Item(3).Index = 3
            .Item(3).DisplayName = "Help"
            .Item(3).Switch = "/?"
            .Item(3).ExecuteOnDBLClick = True
            .Item(3).IsHelpItem = True
            .Item(3).PermanentBgColor = globalHelpItemBackgroundColoR_
            .Item(3).SyntaxPosition = 9
        End With
    End Function
End Module
