''' <summary>
''' Fills, in place, the node reached from the given parent entry of the shared command tree through
''' sub-collection slots 2, 2, 8 and 11 with the seven items of the netsh dhcp server set
''' optionvalue command. The node's array is reallocated and its flags are set first. Each slot is
''' then assigned by fixed index, so every write must come after the ReDim. The items are a target
''' server, an option code, a five-choice data type, user and vendor class names that attach to the
''' preceding text, the option value, and help.
''' </summary>
Module DHCP_Server_Server_Set_OptionValue

    ' ***********************************************************************
    '  Module:  DHCP_Server_Server_Set_OptionValue
    '  Purpose: Initializes netsh dhcp server server set optionvalue command structure data
    ' ***********************************************************************
    Public Function InitializeNetshDHCPServerServerSetOptionValueData(ByVal parentIndeX_ As Integer) As MyCommandItemCollection
        ' Holds only the target server item; the other items use their own variables.
        Dim aCommand As MyCommandItem = Nothing
        ' Initialized parent tree data
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(11).SubCommandsCollection.Count = 7
        ' ReDim without Preserve discards whatever the node held, so repeating the call rebuilds
        ' the seven items instead of appending to them.
        ReDim Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(11).SubCommandsCollection.Item(6)
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(11).SubCommandsCollection.ExtractDataOfSelectedItemOnly = False
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(11).SubCommandsCollection.IsEndOfBranch = True
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(11).SubCommandsCollection.CurrentlySelectedItemIndex = -1
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(11).SubCommandsCollection.ParentName = "Netsh DHCP Server Set OptionValue"

        Dim aCollection As MyCommandItemCollection

        ' target server
        aCommand = New MyCommandItem
        ' Index is set by hand and must equal the slot written below, because nothing here derives
        ' one from the other.
        aCommand.Index = 0
        aCommand.DisplayName = "Target server"
        aCommand.InputControlType = InputControlTypeEnum.TextBox
        ' Group 9 is the same group number given to the target server item in every command module
        ' shown here.
        aCommand.SharedValuesGroupIndex = 9
        aCommand.AutoQuote = True
        aCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Position 4 is fixed; the remaining items take 7 to 12 in slot order, so help comes last.
        aCommand.SyntaxPosition = 4
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(11).SubCommandsCollection.Item(0) = aCommand

        ' optioncode
        Dim aCommand1 As New MyCommandItem
        aCommand1.Index = 1
        aCommand1.DisplayName = "Option Code"
        aCommand1.InputControlType = InputControlTypeEnum.TextBox
        aCommand1.IsRequired = True
        aCommand1.AutoQuote = True
        aCommand1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aCommand1.SyntaxPosition = 7
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(11).SubCommandsCollection.Item(1) = aCommand1

        ' optiondatatype
        Dim aCommand2 As New MyCommandItem
        aCommand2.Index = 2
        aCommand2.DisplayName = "Option Data Type"
        aCommand2.InputControlType = InputControlTypeEnum.TextAndComboBox  'Combo box
        aCommand2.IsRequired = True
        ' ReDim to upper bound 4 creates five slots, which matches Count 5; the choices are
        ' written directly rather than through SetComboBoxData.
        ReDim aCommand2.ComboBoxItems.Item(4)
        aCommand2.ComboBoxItems.Count = 5   ' startsat zero
        ' Each choice uses the same text for DisplayName and Switch, so the label shown is also
        ' the token placed in the command.
        aCommand2.ComboBoxItems.Item(0).DisplayName = "BYTE"
        aCommand2.ComboBoxItems.Item(0).Switch = "BYTE"
        aCommand2.ComboBoxItems.Item(1).DisplayName = "WORD"
        aCommand2.ComboBoxItems.Item(1).Switch = "WORD"
        aCommand2.ComboBoxItems.Item(2).DisplayName = "DWORD"
        aCommand2.ComboBoxItems.Item(2).Switch = "DWORD"
        aCommand2.ComboBoxItems.Item(3).DisplayName = "STRING"
        aCommand2.ComboBoxItems.Item(3).Switch = "STRING"
        aCommand2.ComboBoxItems.Item(4).DisplayName = "IPADDRESS"
        aCommand2.ComboBoxItems.Item(4).Switch = "IPADDRESS"
        aCommand2.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aCommand2.SyntaxPosition = 8
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(11).SubCommandsCollection.Item(2) = aCommand2

        ' User Class Name
        Dim aCommand3 As New MyCommandItem
        aCommand3.Index = 3
        aCommand3.DisplayName = "User Class Name"
        ' The "user=" switch together with ConcatenateTextValueToPrevText joins the typed class
        ' name to that switch text.
        aCommand3.Switch = "user="
        aCommand3.InputControlType = InputControlTypeEnum.TextBox
        aCommand3.ConcatenateTextValueToPrevText = True
        aCommand3.AutoQuote = True
        aCommand3.SyntaxPosition = 9
        ' Items 3 to 5 use the group 2 colour, which sets them apart from the group 1 items in
        ' slots 0 to 2.
        aCommand3.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(11).SubCommandsCollection.Item(3) = aCommand3

        ' Vendor Class Name
        Dim aCommand4 As New MyCommandItem
        aCommand4.Index = 4
        aCommand4.DisplayName = "Vendor Class Name"
        ' Built the same way as the user class item, with "vendor=" and the following position 10.
        aCommand4.Switch = "vendor="
        aCommand4.InputControlType = InputControlTypeEnum.TextBox
        aCommand4.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        aCommand4.ConcatenateTextValueToPrevText = True
        aCommand4.AutoQuote = True
        aCommand4.SyntaxPosition = 10
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(11).SubCommandsCollection.Item(4) = aCommand4

        ' Option Value
        Dim aCommand5 As New MyCommandItem
        aCommand5.Index = 5
        aCommand5.DisplayName = "Option Value"
        aCommand5.InputControlType = InputControlTypeEnum.TextBox
        aCommand5.AutoQuote = True
        ' Only slots 1, 2 and 5 are marked required; the class names in slots 3 and 4 may be left
        ' out.
        aCommand5.IsRequired = True
        aCommand5.SyntaxPosition = 11
        aCommand5.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(11).SubCommandsCollection.Item(5) = aCommand5

        ' Help
        Dim aCommand6 As New MyCommandItem
        aCommand6.Index = 6
        aCommand6.DisplayName = "Help"
        ' The help item uses "/?" and the last position, 12; ExecuteOnDBLClick lets a double click
        ' run it directly.
        aCommand6.Switch = "/?"
        aCommand6.ExecuteOnDBLClick = True
        aCommand6.IsHelpItem = True
        aCommand6.PermanentBgColor = globalHelpItemBackgroundColoR_
        aCommand6.SyntaxPosition = 12
        Netcommands_Declaration.NetCommandsVirtualListviewTrEE_.Item(parentIndeX_).SubCommandsCollection.Item(2).SubCommandsCollection.Item(2).SubCommandsCollection.Item(8).SubCommandsCollection.Item(11).SubCommandsCollection.Item(6) = aCommand6

        InitializeNetshDHCPServerServerSetOptionValueData = aCollection
    End Function

End Module
