''' <summary>
''' Builds the option tables for several DNSCMD subcommands, each function filling and returning one
''' MyCommandItemCollection through its implicit return variable. Each leaf collection takes slot 0
''' from InitializeDNSCMDServerSharedSwitchData, adds its own options with ascending SyntaxPosition
''' values, and ends with a Help item flagged IsHelpItem. InitializeDNSCMDResetData is the only
''' collection here that does not set IsEndOfBranch. Its two items carry SubCommandsCollection
''' values built by calling InitializeDNSCMDResetForwardersData and
''' InitializeDNSCMDResetListenAddressesData. Every array is sized with ReDim to match the Count
''' stored beside it, and each ComboBox entry pairs a display label with the switch text it stands
''' for.
''' </summary>
Module DNSCMDRecordDeleteData

    ''' <summary>
    ''' The result is filled in place through the function name used as a With target, so every
    ''' field not assigned below keeps its default value.
    ''' </summary>
    Public Function InitializeDNSCMDRecordDeleteData() As MyCommandItemCollection
        With InitializeDNSCMDRecordDeleteData
            ' Count is set first so the ReDim below can size Item from it: Count 7 gives ReDim
            ' Item(6), indices 0 through 6, one slot per option block that follows. Adding an
            ' option means raising Count, adding a block and keeping Help at index Count - 1.
            .Count = 7
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            ' A leaf that does not limit extraction to the selected item, unlike the Reset
            ' collection further down, which sets the opposite flag and holds child collections.
            .IsEndOfBranch = True
            ' -1 lies outside the 0..6 index range, so it cannot match any item.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "DNSCMD /RecordDelete"

            'Item 0: Server Name
            .Item(0) = InitializeDNSCMDServerSharedSwitchData()

            'Item 1: Zone
            With .Item(1)
                .Index = 1
                .DisplayName = "Zone"
                .InputControlType = InputControlTypeEnum.ComboBox
                ' ComboBox lists are sized the same way as Item: upper bound 1 gives two slots,
                ' and Count must match that length.
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Count = 2
                .ComboBoxItems.Item(0).DisplayName = "Root Hints"
                .ComboBoxItems.Item(0).Switch = "/roothints"
                .ComboBoxItems.Item(1).DisplayName = "Cache"
                .ComboBoxItems.Item(1).Switch = "/cache"
                ' AutoQuote is set on this combo but not on Node Name below, so only this item's
                ' chosen switch text is flagged for quoting.
                .AutoQuote = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 5
            End With

            'Item 2: Node Name
            With .Item(2)
                .Index = 2
                .DisplayName = "Node Name"
                .InputControlType = InputControlTypeEnum.ComboBox
                ReDim .ComboBoxItems.Item(0)
                .ComboBoxItems.Count = 1
                .ComboBoxItems.Item(0).DisplayName = "Zone Root"
                ' The @ switch is the DNS notation for a zone's own origin, which matches the Zone
                ' Root label; it is the only entry in this combo.
                .ComboBoxItems.Item(0).Switch = "@"
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 6
            End With

            'Item 3: Resource Record Type
            With .Item(3)
                .Index = 3
                .DisplayName = "Resource Record Type"
                .InputControlType = InputControlTypeEnum.ComboBox
                ' 27 record types with upper bound 26, listed alphabetically, each label identical
                ' to its switch text. Adding a type means raising both this bound and Count by
                ' one.
                ReDim .ComboBoxItems.Item(26)
                .ComboBoxItems.Count = 27
                .ComboBoxItems.Item(0).DisplayName = "A"
                .ComboBoxItems.Item(0).Switch = "A"
                .ComboBoxItems.Item(1).DisplayName = "AAAA"
                .ComboBoxItems.Item(1).Switch = "AAAA"
                .ComboBoxItems.Item(2).DisplayName = "AFSDB"
                .ComboBoxItems.Item(2).Switch = "AFSDB"
                .ComboBoxItems.Item(3).DisplayName = "CNAME"
                .ComboBoxItems.Item(3).Switch = "CNAME"
                .ComboBoxItems.Item(4).DisplayName = "HINFO"
                .ComboBoxItems.Item(4).Switch = "HINFO"
                .ComboBoxItems.Item(5).DisplayName = "ISDN"
                .ComboBoxItems.Item(5).Switch = "ISDN"
                .ComboBoxItems.Item(6).DisplayName = "KEY"
                .ComboBoxItems.Item(6).Switch = "KEY"
                .ComboBoxItems.Item(7).DisplayName = "MB"
                .ComboBoxItems.Item(7).Switch = "MB"
                .ComboBoxItems.Item(8).DisplayName = "MD"
                .ComboBoxItems.Item(8).Switch = "MD"
                .ComboBoxItems.Item(9).DisplayName = "MF"
                .ComboBoxItems.Item(9).Switch = "MF"
                .ComboBoxItems.Item(10).DisplayName = "MG"
                .ComboBoxItems.Item(10).Switch = "MG"
                .ComboBoxItems.Item(11).DisplayName = "MR"
                .ComboBoxItems.Item(11).Switch = "MR"
                .ComboBoxItems.Item(12).DisplayName = "MINFO"
                .ComboBoxItems.Item(12).Switch = "MINFO"
                .ComboBoxItems.Item(13).DisplayName = "MX"
                .ComboBoxItems.Item(13).Switch = "MX"
                .ComboBoxItems.Item(14).DisplayName = "NS"
                .ComboBoxItems.Item(14).Switch = "NS"
                .ComboBoxItems.Item(15).DisplayName = "NXT"
                .ComboBoxItems.Item(15).Switch = "NXT"
                .ComboBoxItems.Item(16).DisplayName = "PTR"
                .ComboBoxItems.Item(16).Switch = "PTR"
                .ComboBoxItems.Item(17).DisplayName = "RP"
                .ComboBoxItems.Item(17).Switch = "RP"
                .ComboBoxItems.Item(18).DisplayName = "RT"
                .ComboBoxItems.Item(18).Switch = "RT"
                .ComboBoxItems.Item(19).DisplayName = "SIG"
                .ComboBoxItems.Item(19).Switch = "SIG"
                .ComboBoxItems.Item(20).DisplayName = "SOA"
                .ComboBoxItems.Item(20).Switch = "SOA"
                .ComboBoxItems.Item(21).DisplayName = "SRV"
                .ComboBoxItems.Item(21).Switch = "SRV"
                .ComboBoxItems.Item(22).DisplayName = "TXT"
                .ComboBoxItems.Item(22).Switch = "TXT"
                .ComboBoxItems.Item(23).DisplayName = "WINS"
                .ComboBoxItems.Item(23).Switch = "WINS"
                .ComboBoxItems.Item(24).DisplayName = "WINSR"
                .ComboBoxItems.Item(24).Switch = "WINSR"
                .ComboBoxItems.Item(25).DisplayName = "WKS"
                .ComboBoxItems.Item(25).Switch = "WKS"
                .ComboBoxItems.Item(26).DisplayName = "X25"
                .ComboBoxItems.Item(26).Switch = "X25"
                .AutoQuote = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With

            'Item 4: Resource Record Data
            With .Item(4)
                .Index = 4
                .DisplayName = "Resource Record Data"
                ' No Switch and no IsRequired, so the record data is a plain text value that may
                ' stay empty; its SyntaxPosition 8 places it after the record type at 7.
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8
            End With

            'Item 5: Do Not Ask for Confirmation
            With .Item(5)
                .Index = 5
                .DisplayName = "Do Not Ask For Confirmation"
                ' Unlike the combo and text items above, this item has fixed switch text and a
                ' CheckBox, so it carries no typed value.
                .Switch = "/f"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 9
            End With

            'Item 6: Help (MUST BE LAST ITEM)
            With .Item(6)
                ' Help takes the last index and the highest SyntaxPosition, and uses the help
                ' colour instead of the group colour shared by the other options.
                .Index = 6
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 10
            End With

        End With

    End Function

End Module

''' <summary>
''' Unlike every other collection here, this one is a branch: its two items lead to child
''' collections, and it has neither the shared server item nor a Help item.
''' </summary>
Module DNSCMDReset

    Public Function InitializeDNSCMDResetData() As MyCommandItemCollection
        With InitializeDNSCMDResetData
            ' Here ReDim comes before Count, yet both agree on two slots, upper bound 1.
            ReDim .Item(1)
            .Count = 2
            ' True here, with IsEndOfBranch left at its default, in contrast to each leaf
            ' collection in this file.
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "DNSCMD Reset"

            'Item 0: Forwarders
            .Item(0).DisplayName = "Forwarders"
            .Item(0).Description = "Set DNS servers to forward recursive queries"
            ' Both reset items use SyntaxPosition 4; the own options of each child collection then
            ' start at 5, right after it.
            .Item(0).SyntaxPosition = 4
            .Item(0).Switch = "/resetforwarders"
            .Item(0).Index = 0
            .Item(0).ExecuteOnDBLClick = True
            ' Calling the child initializer here builds the whole Forwarders collection at the
            ' moment the Reset collection is built and stores it on this item.
            .Item(0).SubCommandsCollection = InitializeDNSCMDResetForwardersData()

            'Item 1: Listen Address(es)
            .Item(1).DisplayName = "Listen addrs"
            ' FullName is set only on this item, giving the spelled-out form of the abbreviated
            ' DisplayName.
            .Item(1).FullName = "Listen Addresses"
            .Item(1).Description = "Set server IP addresses to serve DNS requests"
            .Item(1).Switch = "/resetlistenaddresses"
            .Item(1).SyntaxPosition = 4
            .Item(1).Index = 1
            .Item(1).ExecuteOnDBLClick = True
            .Item(1).SubCommandsCollection = InitializeDNSCMDResetListenAddressesData()

        End With

    End Function

End Module

Module DNSCMDResetForwarders

    ''' <summary>
    ''' Count 5 covers the shared server item, three forwarder options and Help at index 4.
    ''' </summary>
    Public Function InitializeDNSCMDResetForwardersData() As MyCommandItemCollection
        With InitializeDNSCMDResetForwardersData
            .Count = 5
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "DNSCMD ResetForwarders"

            'Item 0: Server Name
            .Item(0) = InitializeDNSCMDServerSharedSwitchData()

            'Item 1: IP Address(es)
            With .Item(1)
                .Index = 1
                .DisplayName = "IP Address(es)"
                ' No Switch and not required, so the addresses are typed as plain text at position
                ' 5, ahead of the slave choice.
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 5
            End With

            'Item 2: Slave
            With .Item(2)
                .Index = 2
                .DisplayName = "Slave"
                ' Both opposite switches sit in one combo, so choosing /slave excludes /noslave;
                ' the item is not required, so neither switch is needed.
                .InputControlType = InputControlTypeEnum.ComboBox
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Count = 2
                .ComboBoxItems.Item(0).DisplayName = "Yes"
                .ComboBoxItems.Item(0).Switch = "/slave"
                .ComboBoxItems.Item(1).DisplayName = "No (Default)"
                .ComboBoxItems.Item(1).Switch = "/noslave"
                ' Set only on this item in this file.
                .ForceTextValueColorToSwitchColor = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 6
            End With

            'Item 3: Timeout
            With .Item(3)
                .Index = 3
                .DisplayName = "Timeout"
                ' A Switch together with a TextBox means this item holds both fixed switch text
                ' and the typed timeout value.
                .Switch = "/timeout"
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With

            'Item 4: Help (MUST BE LAST ITEM)
            With .Item(4)
                .Index = 4
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 8
            End With

        End With

    End Function

End Module

Module DNSCMDResetListenAddresses

    ''' <summary>
    ''' The smallest leaf shape with an input: server item, one text option and Help, so Count 3 and
    ''' upper bound 2.
    ''' </summary>
    Public Function InitializeDNSCMDResetListenAddressesData() As MyCommandItemCollection
        With InitializeDNSCMDResetListenAddressesData
            .Count = 3
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "DNSCMD ResetListenAddresses"

            'Item 0: Server Name
            .Item(0) = InitializeDNSCMDServerSharedSwitchData()

            'Item 1: Listen Address(es)
            With .Item(1)
                .Index = 1
                .DisplayName = "Listen Address(es)"
                .InputControlType = InputControlTypeEnum.TextBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Position 5 is the first slot after the Reset item's position 4, as in the
                ' Forwarders collection.
                .SyntaxPosition = 5
            End With

            'Item 2: Help (MUST BE LAST ITEM)
            With .Item(2)
                .Index = 2
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 6
            End With

        End With

    End Function

End Module

Module DNSCMDStartScavenging

    ''' <summary>
    ''' Only the shared server item and Help, so Count 2, and Help lands at index 1 with
    ''' SyntaxPosition 5.
    ''' </summary>
    Public Function InitializeDNSCMDStartScavengingData() As MyCommandItemCollection
        With InitializeDNSCMDStartScavengingData
            .Count = 2
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "DNSCMD StartScavenging"

            'Item 0: Server Name
            .Item(0) = InitializeDNSCMDServerSharedSwitchData()

            'Item 1: Help (MUST BE LAST ITEM)
            With .Item(1)
                .Index = 1
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 5
            End With

        End With

    End Function

End Module

Module DNSCMDStatistics

    Public Function InitializeDNSCMDStatisticsData() As MyCommandItemCollection
        With InitializeDNSCMDStatisticsData
            ' Five slots: server item, statistic choice, clear checkbox, output file and Help at
            ' index 4.
            .Count = 5
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "DNSCMD /Statistics"

            'Item 0: Server Name
            .Item(0) = InitializeDNSCMDServerSharedSwitchData()

            'Item 1: Statistic ID(s)
            With .Item(1)
                .Index = 1
                .DisplayName = "Statistic ID(s)"
                .InputControlType = InputControlTypeEnum.ComboBox
                ' Fifteen entries with upper bound 14, ordered alphabetically by label. The switch
                ' strings are passed exactly as given and are not in numeric order, so an entry's
                ' list position says nothing about its value.
                ReDim .ComboBoxItems.Item(14)
                .ComboBoxItems.Count = 15
                .ComboBoxItems.Item(0).DisplayName = "Database"
                .ComboBoxItems.Item(0).Switch = "00040000"
                .ComboBoxItems.Item(1).DisplayName = "DS"
                .ComboBoxItems.Item(1).Switch = "00000400"
                .ComboBoxItems.Item(2).DisplayName = "Internal Update"
                .ComboBoxItems.Item(2).Switch = "00000800"
                .ComboBoxItems.Item(3).DisplayName = "Master"
                .ComboBoxItems.Item(3).Switch = "00000010"
                .ComboBoxItems.Item(4).DisplayName = "Memory"
                .ComboBoxItems.Item(4).Switch = "00010000"
                .ComboBoxItems.Item(5).DisplayName = "PacketMem"
                .ComboBoxItems.Item(5).Switch = "00100000"
                .ComboBoxItems.Item(6).DisplayName = "Query"
                .ComboBoxItems.Item(6).Switch = "00000002"
                .ComboBoxItems.Item(7).DisplayName = "Query2"
                .ComboBoxItems.Item(7).Switch = "00000004"
                .ComboBoxItems.Item(8).DisplayName = "Records"
                .ComboBoxItems.Item(8).Switch = "00080000"
                .ComboBoxItems.Item(9).DisplayName = "Recurse"
                .ComboBoxItems.Item(9).Switch = "00000008"
                .ComboBoxItems.Item(10).DisplayName = "Secondary"
                .ComboBoxItems.Item(10).Switch = "00000020"
                .ComboBoxItems.Item(11).DisplayName = "Security"
                .ComboBoxItems.Item(11).Switch = "00000200"
                .ComboBoxItems.Item(12).DisplayName = "Time"
                .ComboBoxItems.Item(12).Switch = "00000001"
                .ComboBoxItems.Item(13).DisplayName = "Wire Update"
                .ComboBoxItems.Item(13).Switch = "00000100"
                .ComboBoxItems.Item(14).DisplayName = "WINS"
                .ComboBoxItems.Item(14).Switch = "00000040"
                ' This item and the Clear item name each other in ExclusiveList: this one refers
                ' to Clear by its switch text, and Clear refers to this one by its display name,
                ' each wrapped in hyphens.
                .ExclusiveList = "/clear-"
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 5
            End With
            '--------------------------------------------------------------------

            'Item 2: Clear
            With .Item(2)
                .Index = 2
                .DisplayName = "Clear"
                .Switch = "/clear"
                .InputControlType = InputControlTypeEnum.CheckBox
                ' Renaming this Switch or the Statistic ID(s) DisplayName means updating the other
                ' item's ExclusiveList string to match, since the link is by plain text.
                .ExclusiveList = "-Statistic ID(s)-"
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 6
            End With
            '--------------------------------------------------------------------

            'Item 3: Output To File
            With .Item(3)
                .Index = 3
                .DisplayName = "Output To File"
                ' The switch is the shell output redirection operator plus a trailing space, so
                ' the file path typed or picked through the save dialog follows it after one
                ' space.
                .Switch = "> "
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.FileSave
                .AutoQuote = True
                ' Set only on this item in this file, the one whose switch is an operator instead
                ' of a slash option.
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
            '--------------------------------------------------------------------

            'Item 4: Help (MUST BE LAST ITEM)
            With .Item(4)
                .Index = 4
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 8
            End With

        End With

    End Function

End Module

Module DNSCMDUnEnlistDirectoryPartition

    ''' <summary>
    ''' Its own items start at SyntaxPosition 4 instead of 5 as in RecordDelete or Statistics, so
    ''' the partition name sits one slot earlier relative to the shared server item.
    ''' </summary>
    Public Function InitializeDNSCMDUnEnlistDirectoryPartitionData() As MyCommandItemCollection
        With InitializeDNSCMDUnEnlistDirectoryPartitionData
            .Count = 3
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "DNSCMD /UnEnlistDirectoryPartition"

            'Item 0: Server Name
            .Item(0) = InitializeDNSCMDServerSharedSwitchData()

            'Item 1: Partition FQDN
            With .Item(1)
                .Index = 1
                .DisplayName = "Partition FQDN"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                ' The only text box in this file that is both required and auto-quoted.
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 4
            End With

            'Item 2: Help (MUST BE LAST ITEM)
            With .Item(2)
                .Index = 2
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 5
            End With

        End With

    End Function

End Module

Module DNSCMDWriteBackFiles

    ''' <summary>
    ''' Same three-slot shape as UnEnlistDirectoryPartition, but the zone name is optional:
    ''' AutoQuote without IsRequired.
    ''' </summary>
    Public Function InitializeDNSCMDWriteBackFilesData() As MyCommandItemCollection
        With InitializeDNSCMDWriteBackFilesData
            .Count = 3
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "DNSCMD /WriteBackFiles"

            'Item 0: Server Name
            .Item(0) = InitializeDNSCMDServerSharedSwitchData()

            'Item 1: Zone Name
            With .Item(1)
                .Index = 1
                .DisplayName = "Zone Name"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 4
            End With

            'Item 2: Help (MUST BE LAST ITEM)
            With .Item(2)
                ' Help again takes index Count - 1, here 2, with SyntaxPosition 5 directly after
                ' the zone name.
                .Index = 2
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 5
            End With

        End With

    End Function

End Module
