''' <summary>
''' Builds the leaf option list for deleting a DHCP v4 scope. It holds an optional target server, a
''' required scope address, a required force flag chosen through a two-entry text-and-combo input,
''' and Help last. Items are appended one ReDim Preserve slot at a time with Index equal to the
''' slot. The running SyntaxPosition places each item after the previous one, except the target
''' server at the fixed 4.
''' </summary>
Module Netsh_DHCP_V4_Delete_Scope
    Public Function InitializeNetshDHCPV4DeleteScopeData() As MyCommandItemCollection
        Dim ScopeCollection As New MyCommandItemCollection
        ScopeCollection.ExtractDataOfSelectedItemOnly = False
        ScopeCollection.IsEndOfBranch = True
        ScopeCollection.CurrentlySelectedItemIndex = -1
        Dim Item As New MyCommandItem
        Dim i As Int32 = -1
        ' Position trace: the target server is fixed at 4, address gets 8, force flag 9 and Help
        ' 10.
        Dim SyntaxPosition% = 6
        'TARGET DHCP SERVER
        Item = Functions.InitializeMyCommandItem
        i += 1
        SyntaxPosition += 1
        With Item
            .Index = i
            .DisplayName = "target server"
            .SharedValuesGroupIndex = 9
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 4
        End With
        ReDim Preserve ScopeCollection.Item(i)
        ScopeCollection.Item(i) = Item

        'ADDRESS
        Item = Functions.InitializeMyCommandItem
        i += 1
        SyntaxPosition += 1
        With Item
            .Index = i
            .DisplayName = "address"
            .InputControlType = InputControlTypeEnum.TextBox
            ' Address and force flag are both required here; only the target server is optional.
            .IsRequired = True
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SyntaxPosition
        End With
        ReDim Preserve ScopeCollection.Item(i)
        ScopeCollection.Item(i) = Item

        'force flag
        Item = Functions.InitializeMyCommandItem
        i += 1
        SyntaxPosition += 1
        With Item
            .Index = i
            .DisplayName = "force flag"
            ' The two entries set below fill this item's ComboBoxItems.
            .InputControlType = InputControlTypeEnum.TextAndComboBox 'COMBOBOX
            .IsRequired = True
            .AutoQuote = True
            ' The counter is called once with (True, True), its result discarded, before the
            ' entries. Each following (False, False) call supplies the last argument of one
            ' SetComboBoxData, in listed order.
            IncrementComboIndex(True, True)
            'every combobox Item needs SaintaxPos dspName and switch
            SetComboBoxData(.ComboBoxItems, "DHCPFullForce", "dhcpfullforce", IncrementComboIndex(False, False))
            ' The entry order decides which counter value each one receives: DHCPFullForce gets
            ' the first (False, False) result and DHCPNoForce the second.
            SetComboBoxData(.ComboBoxItems, "DHCPNoForce", "dhcpnoforce", IncrementComboIndex(False, False))
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SyntaxPosition
        End With
        ReDim Preserve ScopeCollection.Item(i)
        ScopeCollection.Item(i) = Item

        'HELP ALWAYS MUST BE LAST ITEM OFF LOADER
        Dim HelpItem As New MyCommandItem
        i += 1
        SyntaxPosition += 1
        With HelpItem
            .Index = i
            .DisplayName = "Help"
            .Switch = "?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = SyntaxPosition
        End With
        ReDim Preserve ScopeCollection.Item(i)
        ScopeCollection.Item(i) = HelpItem

        ' Four items in slots 0 to 3 give Count 4.
        ScopeCollection.Count = i + 1
        'NOTE THIS MAY BE THE LAST COMMAND;SO DON'T RETURN THE NUMBER OF
        ' REQUIRED OPTIONS
        Return ScopeCollection
    End Function
End Module
