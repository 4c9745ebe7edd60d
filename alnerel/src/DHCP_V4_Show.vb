''' <summary>
''' Builds the menu of entries for a DHCP server "show" command. Each entry carries a label, a
''' description, a switch string and a nested collection. Entries are appended one at a time: a
''' counter is bumped and the Item array is grown with ReDim Preserve, so each entry's Index matches
''' its slot. The option def and option value entries get their nested collections from their own
''' builders. Help gets none, and every other entry calls DHCP_V4_Show_All's builder. The filled
''' collection is returned with Count set to twenty.
''' </summary>
Module DHCP_V4_Show
Public Function InitializeNetshDHCPV4ShowData() As MyCommandItemCollection
    Dim selfItemCollectioN_ As New MyCommandItemCollection

    With selfItemCollectioN_
        ' This menu sets the flag True and leaves IsEndOfBranch unset. The leaf collections built
        ' in the other modules do the opposite: they set the flag False and IsEndOfBranch True.
        .ExtractDataOfSelectedItemOnly = True
        ' -1 lies outside the array's zero-based slots, so no entry starts out selected.
        .CurrentlySelectedItemIndex = -1

        Dim selfItemCount_ As Integer
        Dim syntaxPosition_ As Integer

        ' Every entry below receives this same value of 7, and nothing changes it while entries
        ' are added.
        syntaxPosition_ = 7

        ' Starting at -1 means the increment before the first entry yields slot 0. After the last
        ' entry the counter holds the highest slot, which is why Count is set to it plus one.
        selfItemCount_ = -1


        selfItemCount_ += 1
        ' ReDim Preserve grows the array to selfItemCount_ + 1 slots and keeps the entries already
        ' filled. A plain ReDim would wipe them. The same increment-then-grow pair comes before
        ' every entry, and a new entry must keep that order to land in a fresh slot.
        ReDim Preserve .Item(selfItemCount_)
        With .Item(selfItemCount_)
            .DisplayName = "All"
            .Description = "Display all stored and configured information for the DHCP server"
            .SyntaxPosition = syntaxPosition_
            .Switch = "all"
            ' Index is copied from the counter, so it equals the entry's slot in Item for every
            ' entry here. Inserting or reordering blocks keeps this true as long as each block
            ' keeps its increment and ReDim.
            .Index = selfItemCount_
            ' Every entry in this list sets this flag to True.
            .ExecuteOnDBLClick = True
            ' The builder is called separately for each entry that uses it, so one run of this
            ' function calls it 17 times.
            .SubCommandsCollection = DHCP_V4_Show_All.InitializeNetshDHCPV4ShowAllData()
        End With

        selfItemCount_ += 1
        ReDim Preserve .Item(selfItemCount_)
        With .Item(selfItemCount_)
            .DisplayName = "bindings"
            .Description = "Display interface bindings for the server"
            .SyntaxPosition = syntaxPosition_
            .Switch = "bindings"
            .Index = selfItemCount_
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = DHCP_V4_Show_All.InitializeNetshDHCPV4ShowAllData()
        End With

        selfItemCount_ += 1
        ReDim Preserve .Item(selfItemCount_)
        With .Item(selfItemCount_)
            .DisplayName = "Detect confl ret"
            ' Only this entry sets FullName, alongside the shortened text in DisplayName.
            .FullName = "Detect conflict retry"
            .Description = "display the current conflict detection attempts for the DHCP server"
            .SyntaxPosition = syntaxPosition_
            .Switch = "detectconflictretry"
            .Index = selfItemCount_
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = DHCP_V4_Show_All.InitializeNetshDHCPV4ShowAllData()
        End With

        selfItemCount_ += 1
        ReDim Preserve .Item(selfItemCount_)
        With .Item(selfItemCount_)
            .DisplayName = "DNS credentials"
            .Description = "Display the currently set DNS credentials"
            .SyntaxPosition = syntaxPosition_
            .Switch = "dnscredentials"
            .Index = selfItemCount_
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = DHCP_V4_Show_All.InitializeNetshDHCPV4ShowAllData()
        End With

        selfItemCount_ += 1
        ReDim Preserve .Item(selfItemCount_)
        With .Item(selfItemCount_)
            .DisplayName = "DNS config"
            .Description = "Display the current DNS dynamic update properties for use by the DHCP server"
            .SyntaxPosition = syntaxPosition_
            .Switch = "dnsconfig"
            .Index = selfItemCount_
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = DHCP_V4_Show_All.InitializeNetshDHCPV4ShowAllData()
        End With

        selfItemCount_ += 1
        ReDim Preserve .Item(selfItemCount_)
        With .Item(selfItemCount_)
            .DisplayName = "filter"
            .Description = "Display MAC addresses or MAC address patterns contained in allow list and deny list"
            .SyntaxPosition = syntaxPosition_
            .Switch = "filter"
            .Index = selfItemCount_
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = DHCP_V4_Show_All.InitializeNetshDHCPV4ShowAllData()
        End With

        selfItemCount_ += 1
        ReDim Preserve .Item(selfItemCount_)
        With .Item(selfItemCount_)
            .DisplayName = "filter exemption"
            .Description = "Display the list of hardware types exempt from filtering"
            .SyntaxPosition = syntaxPosition_
            .Switch = "filterexemption"
            .Index = selfItemCount_
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = DHCP_V4_Show_All.InitializeNetshDHCPV4ShowAllData()
        End With

        selfItemCount_ += 1
        ReDim Preserve .Item(selfItemCount_)
        With .Item(selfItemCount_)
            .DisplayName = "MIB information"
            .Description = "Display Management Information Base (MIB) information for the current DHCP server"
            .SyntaxPosition = syntaxPosition_
            .Switch = "mibinfo"
            .Index = selfItemCount_
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = DHCP_V4_Show_All.InitializeNetshDHCPV4ShowAllData()
        End With

        selfItemCount_ += 1
        ReDim Preserve .Item(selfItemCount_)
        With .Item(selfItemCount_)
            .DisplayName = "M scope"
            .Description = "Enumerate and display all multicast scopes for the DHCP server"
            .SyntaxPosition = syntaxPosition_
            .Switch = "mscope"
            .Index = selfItemCount_
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = DHCP_V4_Show_All.InitializeNetshDHCPV4ShowAllData()
        End With

        selfItemCount_ += 1
        ReDim Preserve .Item(selfItemCount_)
        With .Item(selfItemCount_)
            .DisplayName = "NAP state"
            .Description = "Show if NAP functionality is on or off"
            .SyntaxPosition = syntaxPosition_
            .Switch = "napstate"
            .Index = selfItemCount_
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = DHCP_V4_Show_All.InitializeNetshDHCPV4ShowAllData()
        End With

        selfItemCount_ += 1
        ReDim Preserve .Item(selfItemCount_)
        With .Item(selfItemCount_)
            .DisplayName = "NAP def fail"
            .Description = "Show the NAP default failure state"
            .SyntaxPosition = syntaxPosition_
            .Switch = "napdeffail"
            .Index = selfItemCount_
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = DHCP_V4_Show_All.InitializeNetshDHCPV4ShowAllData()
        End With

        selfItemCount_ += 1
        ReDim Preserve .Item(selfItemCount_)
        With .Item(selfItemCount_)
            .DisplayName = "option def"
            .Description = "Enumerate and display all available option types for the DHCP serve"
            .SyntaxPosition = syntaxPosition_
            .Switch = "optiondef"
            .Index = selfItemCount_
            .ExecuteOnDBLClick = True
            ' This is one of just two entries with a dedicated nested builder; the other is option
            ' value, just below.
            .SubCommandsCollection = DHCP_V4_Show_OptionDef.InitializeNetshDHCPV4ShowOptionDefData()
        End With

        selfItemCount_ += 1
        ReDim Preserve .Item(selfItemCount_)
        With .Item(selfItemCount_)
            .DisplayName = "option value"
            .Description = "Enumerate and display all default values set option types defined at the current DHCP server"
            .SyntaxPosition = syntaxPosition_
            .Switch = "optionvalue"
            .Index = selfItemCount_
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = DHCP_V4_Show_OptionValue.InitializeNetshDHCPV4ShowOptionValueData()
        End With

        selfItemCount_ += 1
        ReDim Preserve .Item(selfItemCount_)
        With .Item(selfItemCount_)
            .DisplayName = "scope"
            .Description = "Enumerate and display all of the configured scopes for the current DHCP server"
            .SyntaxPosition = syntaxPosition_
            .Switch = "scope"
            .Index = selfItemCount_
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = DHCP_V4_Show_All.InitializeNetshDHCPV4ShowAllData()
        End With

        selfItemCount_ += 1
        ReDim Preserve .Item(selfItemCount_)
        With .Item(selfItemCount_)
            .DisplayName = "super scope"
            .Description = "Enumerate and display all of the configured superscopes for the current DHCP server"
            .SyntaxPosition = syntaxPosition_
            .Switch = "superscope"
            .Index = selfItemCount_
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = DHCP_V4_Show_All.InitializeNetshDHCPV4ShowAllData()
        End With

        selfItemCount_ += 1
        ReDim Preserve .Item(selfItemCount_)
        With .Item(selfItemCount_)
            .DisplayName = "user class"
            .SyntaxPosition = syntaxPosition_
            .Switch = "userclass"
            .Index = selfItemCount_
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = DHCP_V4_Show_All.InitializeNetshDHCPV4ShowAllData()
        End With

        selfItemCount_ += 1
        ReDim Preserve .Item(selfItemCount_)
        With .Item(selfItemCount_)
            .DisplayName = "vendor class"
            .SyntaxPosition = syntaxPosition_
            .Switch = "vendorclass"
            .Index = selfItemCount_
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = DHCP_V4_Show_All.InitializeNetshDHCPV4ShowAllData()
        End With

        selfItemCount_ += 1
        ReDim Preserve .Item(selfItemCount_)
        With .Item(selfItemCount_)
            .DisplayName = "class"
            .Description = "Enumerate and display all available classes"
            .SyntaxPosition = syntaxPosition_
            .Switch = "class"
            .Index = selfItemCount_
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = DHCP_V4_Show_All.InitializeNetshDHCPV4ShowAllData()
        End With

        selfItemCount_ += 1
        ReDim Preserve .Item(selfItemCount_)
        With .Item(selfItemCount_)
            .DisplayName = "name protection"
            .Description = "Display the current Name Protection setting"
            .SyntaxPosition = syntaxPosition_
            .Switch = "nameprotection"
            .Index = selfItemCount_
            .ExecuteOnDBLClick = True
            .SubCommandsCollection = DHCP_V4_Show_All.InitializeNetshDHCPV4ShowAllData()
        End With

        selfItemCount_ += 1
        ReDim Preserve .Item(selfItemCount_)
        With .Item(selfItemCount_)
            .DisplayName = "Help"
            ' Help is the only entry here that is given no SubCommandsCollection.
            .SyntaxPosition = syntaxPosition_
            .Switch = "help"
            .Index = selfItemCount_
            .ExecuteOnDBLClick = True
        End With

        ' Count is written once, after all entries, as the highest slot plus one: 19 + 1 = 20.
        ' Because the counter drives it, adding or removing a block updates Count without further
        ' edits.
        .Count = selfItemCount_ + 1
    End With

    Return selfItemCollectioN_
End Function
End Module
