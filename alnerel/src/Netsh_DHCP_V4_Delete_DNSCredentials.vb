''' <summary>
''' Builds the leaf option list for deleting DHCP v4 DNS credentials. It holds an optional target
''' server, a required force flag entered through a text-and-combo input with two entries, and a
''' trailing Help entry. Items are appended one ReDim Preserve slot at a time, and Count is the last
''' index plus one.
''' </summary>
Module Netsh_DHCP_V4_Delete_DNSCredentials
    Public Function InitializeNetshDHCPV4DeleteDNSCredentialsData() As MyCommandItemCollection
        Dim CredentialsCollection As MyCommandItemCollection
        Dim Item As New MyCommandItem
        CredentialsCollection.ExtractDataOfSelectedItemOnly = False
        CredentialsCollection.IsEndOfBranch = True
        CredentialsCollection.CurrentlySelectedItemIndex = -1
        Dim i As Int32 = -1
        ' Position trace: the target server takes the fixed 4 (the 7 reached there is unused), the
        ' force flag gets 8 and Help gets 9.
        Dim SyntaxPosition% = 6

        'TARGET SERVER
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
        ReDim Preserve CredentialsCollection.Item(i)
        CredentialsCollection.Item(i) = Item

        'DHCP force flag
        Item = Functions.InitializeMyCommandItem
        i += 1
        SyntaxPosition += 1
        With Item
            .Index = i
            .DisplayName = "DHCP force flag"
            .InputControlType = InputControlTypeEnum.TextAndComboBox
            .IsRequired = True
            .AutoQuote = True
            ' The combo counter is called once with (True, True), its result discarded, before any
            ' entry is added. Each SetComboBoxData then takes its last argument from a fresh
            ' (False, False) call, so the values passed follow the order the entries are listed.
            IncrementComboIndex(True, True)
            ' Each entry pairs a display text with its lowercase switch text, e.g. "DHCPFullForce"
            ' with "dhcpfullforce".
            SetComboBoxData(.ComboBoxItems, "DHCPFullForce", "dhcpfullforce", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "DHCPNoForce", "dhcpnoforce", IncrementComboIndex(False, False))
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = SyntaxPosition
        End With
        ReDim Preserve CredentialsCollection.Item(i)
        CredentialsCollection.Item(i) = Item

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
        ReDim Preserve CredentialsCollection.Item(i)
        CredentialsCollection.Item(i) = HelpItem

        ' Three items in slots 0 to 2 give Count 3.
        CredentialsCollection.Count = i + 1
        'NOTE THIS MAY BE THE LAST COMMAND;SO DON'T RETURN THE NUMBER OF
        ' REQUIRED OPTIONS
        Return CredentialsCollection
    End Function
End Module
