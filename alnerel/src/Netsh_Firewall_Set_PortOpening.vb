''' <summary>
''' Builds the parameter list for portopening: protocol, port, name, mode, scope, custom addresses
''' and profile, followed by a help entry, in command-line order. Each parameter resets tmpItem from
''' InitializeMyCommandItem, fills it, and copies it into the next slot of the Item array, while
''' index and syntaxPosition advance in step so positions run from 5 to 12. Protocol and port are
''' the only required entries, and the addresses entry is tied to the scope choice named custom
''' through its dependency policy. The collection is a branch end that does not limit extraction to
''' a selected item, so every filled parameter is meant to contribute.
''' </summary>
Module Netsh_Firewall_Set_PortOpening
    Public Function InitializeNetshFirewallSetPortOpeningData() As alnerel.MyCommandItemCollection
        Dim tmpItem As New alnerel.MyCommandItem
        With InitializeNetshFirewallSetPortOpeningData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            ' index and syntaxPosition move together: protocol 5, port 6, name 7, mode 8, scope 9,
            ' addresses 10, profile 11, help 12, with index ending at 7.
            Dim index As Integer = -1
            Dim syntaxPosition As Integer = 4

            tmpItem = InitializeMyCommandItem()
            ' Bumping index before the ReDim keeps the Index field, the array slot and the entry
            ' order identical.
            index += 1
            syntaxPosition += 1

            With tmpItem
                .Index = index
                .DisplayName = "Protocol"
                .Switch = "protocol="
                .InputControlType = Declarations.InputControlTypeEnum.ComboBox
                ' Protocol and port are the two entries marked required in this list.
                .IsRequired = True
                ' Upper bound 2 gives three slots for all, tcp and udp, matching Count = 3; change
                ' both together.
                ReDim .ComboBoxItems.Item(2)
                .ComboBoxItems.Count = 3
                ' The call with True comes once before the list, and each following line takes its
                ' slot from IncrementComboIndex, so the DisplayName and Switch lines stay paired
                ' in the same order as every other list.
                Declarations.IncrementComboIndex(True, True)
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "All protocols."
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "all"
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Transmission Control Protocol (TCP)."
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "tcp"
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "User Datagram Protocol (UDP)."
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "udp"
                ' The switch ends in '=' and each choice holds a bare value such as tcp; this flag
                ' marks the value to be joined to that preceding text.
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPosition
            End With
            ReDim Preserve .Item(index)
            .Item(index) = tmpItem

            tmpItem = InitializeMyCommandItem()
            index += 1
            syntaxPosition += 1

            With tmpItem
                .Index = index
                .DisplayName = "Port"
                .Switch = "port="
                ' A free-text box with no choice list; nothing here checks the port's range or
                ' format.
                .InputControlType = Declarations.InputControlTypeEnum.TextBox
                .IsRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPosition
            End With
            ReDim Preserve .Item(index)
            .Item(index) = tmpItem

            'name
            tmpItem = InitializeMyCommandItem()
            index += 1
            syntaxPosition += 1

            With tmpItem
                .Index = index
                .DisplayName = "Port Name"
                .Switch = "name="
                .InputControlType = Declarations.InputControlTypeEnum.TextBox
                ' Among these entries only the name parameter sets AutoQuote; the other text box
                ' values are left as typed.
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPosition
            End With
            ReDim Preserve .Item(index)
            .Item(index) = tmpItem

            tmpItem = InitializeMyCommandItem()
            index += 1
            syntaxPosition += 1

            With tmpItem
                .Index = index
                .DisplayName = "Port Mode (Block Or Allow)"
                .Switch = "mode="
                .InputControlType = Declarations.InputControlTypeEnum.ComboBox
                ' Upper bound 1 gives the two mode choices, matching Count = 2.
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Count = 2
                Declarations.IncrementComboIndex(True, True)
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Allow through firewall (default)."
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "enable"
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Do not allow through firewall."
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "disable"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPosition
            End With
            ReDim Preserve .Item(index)
            .Item(index) = tmpItem

            tmpItem = InitializeMyCommandItem()
            index += 1
            syntaxPosition += 1

            With tmpItem
                .Index = index
                .DisplayName = "Port Scope"
                .Switch = "scope="
                .InputControlType = Declarations.InputControlTypeEnum.ComboBox
                ' Three scope choices; the third one's switch, custom, is the value the addresses
                ' entry below depends on.
                ReDim .ComboBoxItems.Item(2)
                .ComboBoxItems.Count = 3
                Declarations.IncrementComboIndex(True, True)
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Allow all traffic through firewall (default)."
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "all"
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Allow only local network (subnet) traffic through firewall."
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "subnet"
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Allow only specified traffic through firewall."
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "custom"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPosition
            End With
            ReDim Preserve .Item(index)
            .Item(index) = tmpItem

            'custom_addresses
            tmpItem = InitializeMyCommandItem()
            index += 1
            syntaxPosition += 1

            With tmpItem
                .Index = index
                .DisplayName = "Custom Scope Addresses"
                .Switch = "addresses="
                ' The policy text begins with scope=custom, matching the scope= switch above and
                ' its custom choice. Renaming either the switch or that value breaks the link to
                ' the scope entry.
                .DependencyPolicies = "scope=custom^13~24"
                ' Addresses are typed as free text with no list or validation here.
                .InputControlType = Declarations.InputControlTypeEnum.TextBox
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPosition
            End With
            ReDim Preserve .Item(index)
            .Item(index) = tmpItem

            'Profile (all, current, domain, standard)
            tmpItem = InitializeMyCommandItem()
            index += 1
            syntaxPosition += 1

            With tmpItem
                .Index = index
                .DisplayName = "Configuration Profile"
                .Switch = "profile="
                .InputControlType = Declarations.InputControlTypeEnum.ComboBox
                ' Upper bound 3 gives the four profile choices, matching Count = 4.
                ReDim .ComboBoxItems.Item(3)
                .ComboBoxItems.Count = 4
                Declarations.IncrementComboIndex(True, True)
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Apply to domain & standard profile (not to public profile)."
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "all"
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Apply to the active profile."
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "current"
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Apply to the domain profile."
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "domain"
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Apply to the standard (i.e. private) profile."
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "standard"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = syntaxPosition
            End With
            ReDim Preserve .Item(index)
            .Item(index) = tmpItem


            'Insert 'help' option in the collection
            Dim helpItem As alnerel.MyCommandItem = Nothing
            index += 1
            syntaxPosition += 1

            ' The help entry is not started from InitializeMyCommandItem, so it gets none of that
            ' helper's setup; only its color and IsHelpItem mark it apart.
            With helpItem
                .Index = index
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Help takes the last position, 12.
                .SyntaxPosition = syntaxPosition
            End With

            ReDim Preserve .Item(index)
            .Item(index) = helpItem
            ' The final index is 7, so Count becomes 8, matching the array length after the last
            ' ReDim.
            .Count = index + 1

        End With
    End Function
End Module
