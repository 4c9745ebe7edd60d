''' <summary>
''' Builds the parameter list for service: service type, mode, scope, custom addresses and profile,
''' followed by a help entry, in command-line order. The same fill-and-copy cycle runs for each
''' entry: tmpItem is reset from InitializeMyCommandItem, filled, then placed in the next slot of
''' the Item array as index and syntaxPosition advance together, giving positions 5 through 10. Only
''' the type entry is required, and the addresses entry depends on the scope choice named custom.
''' Like the other leaf lists, it is a branch end whose filled parameters all contribute, not just a
''' selected one.
''' </summary>
Module Netsh_Firewall_Set_Service
    Public Function InitializeNetshFirewallSetServiceData() As alnerel.MyCommandItemCollection
        Dim tmpItem As New alnerel.MyCommandItem
        With InitializeNetshFirewallSetServiceData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            Dim index As Integer = -1
            ' Positions run type 5, mode 6, scope 7, addresses 8, profile 9, help 10, since each
            ' entry increments before it is assigned.
            Dim syntaxPosition As Integer = 4

            ' A fresh item from InitializeMyCommandItem before each parameter keeps one entry's
            ' fields from leaking into the next.
            tmpItem = InitializeMyCommandItem()
            index += 1
            syntaxPosition += 1

            With tmpItem
                .Index = index
                .DisplayName = "Type"
                .Switch = "type="
                .InputControlType = Declarations.InputControlTypeEnum.ComboBox
                ' Type is the only required entry; the others may be left unset.
                .IsRequired = True
                ' Upper bound 4 gives the five type choices, matching Count = 5; the two must
                ' change together.
                ReDim .ComboBoxItems.Item(4)
                .ComboBoxItems.Count = 5
                ' After the one call with True, each line takes its slot from IncrementComboIndex,
                ' so the DisplayName and Switch lines stay paired in the same order as every other
                ' list.
                Declarations.IncrementComboIndex(True, True)
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "All types."
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "all"
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "File and printer sharing."
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "fileandprint"
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Remote administration."
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "remoteadmin"
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Remote assistance and remote desktop."
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "remotedesktop"
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "UPnP framework."
                .ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "upnp"
                ' The switch ends in '=' and each choice holds a bare value such as upnp; this
                ' flag marks that value to be joined to the preceding text.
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
                .DisplayName = "Service Mode (Block Or Allow)"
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
                ' Three scope choices; the third one's switch, custom, is what the addresses entry
                ' below depends on.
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
                ' The policy text begins with scope=custom, matching the scope= switch and its
                ' custom choice above, so renaming either breaks the link.
                .DependencyPolicies = "scope=custom^13~24"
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
            ' helper's setup; only its color and IsHelpItem set it apart.
            With helpItem
                .Index = index
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Help takes the last position, 10.
                .SyntaxPosition = syntaxPosition
            End With

            ReDim Preserve .Item(index)
            .Item(index) = helpItem
            ' The final index is 5, so Count becomes 6, matching the array length after the last
            ' ReDim.
            .Count = index + 1

        End With
    End Function
End Module
