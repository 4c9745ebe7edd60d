Module DNSCMDZone
    Public Function InitializeDNSCMDZoneData() As MyCommandItemCollection
        With InitializeDNSCMDZoneData

            ' The flag is set True on this list of operations. The three leaf builders in this
            ' module set it False.
            .ExtractDataOfSelectedItemOnly = True
            ' Minus one lies outside the 0-based item range, so no entry starts out selected. Each
            ' leaf builder below starts from the same value.
            .CurrentlySelectedItemIndex = -1

            ' k holds the index of the last filled entry. Starting at -1 makes the first increment
            ' land on 0. After the final block k is 26, so the count written at the end is 27.
            Dim k As Integer = -1

            ' The inner With names the same return value as the outer one, so .Item inside it
            ' resolves to the same array.
            With InitializeDNSCMDZoneData


                ' Every block follows the same order: bump k, grow the array, then fill .Item(k).
                ' Growing must come before the assignments, because writing .Item(k) past the
                ' current upper bound throws IndexOutOfRangeException.
                k = k + 1
                ' ReDim Preserve reallocates the array with upper bound k and copies the existing
                ' entries across, so the operations added earlier survive. Without Preserve every
                ' earlier entry would be reset to its default.
                ReDim Preserve .Item(k)
                .Item(k).DisplayName = "Add"
                .Item(k).Description = "Create a new zone on the DNS server"
                ' Every operation in this list uses syntax position 4. The fields inside each leaf
                ' list start at 5 or 6 and rise by one per field.
                .Item(k).SyntaxPosition = 4
                .Item(k).Switch = "/zoneadd"
                ' Index is copied from k rather than written as a literal. Inserting, removing or
                ' moving a block therefore keeps each entry's Index equal to its array position
                ' without renumbering the rest.
                .Item(k).Index = k
                ' The child list is built right now by calling its builder, not on demand.
                ' Building this list therefore runs every child builder it names, and the Add
                ' builder alone fills eleven items.
                .Item(k).SubCommandsCollection = InitializeDNSCMDZoneAddData()

                k = k + 1
                ReDim Preserve .Item(k)
                .Item(k).DisplayName = "Change dir part"
                .Item(k).Description = "Change the directory partition on which a zone resides"
                .Item(k).Switch = "/zonechangedirectorypartition"
                .Item(k).SyntaxPosition = 4
                .Item(k).Index = k
                .Item(k).SubCommandsCollection = InitializeDNSCMDZoneChangeDirectoryPartitionData()

                k = k + 1
                ReDim Preserve .Item(k)
                .Item(k).DisplayName = "Delete"
                .Item(k).Description = "Delete a zone from the DNS server"
                .Item(k).Switch = "/zonedelete"
                .Item(k).SyntaxPosition = 4
                .Item(k).Index = k
                .Item(k).SubCommandsCollection = InitializeDNSCMDZoneDeleteData()

                k = k + 1
                ReDim Preserve .Item(k)
                .Item(k).DisplayName = "Export"
                .Item(k).Description = "Write the resource records of a zone to a text file"
                .Item(k).Switch = "/zoneexport"
                .Item(k).SyntaxPosition = 4
                .Item(k).Index = k
                .Item(k).SubCommandsCollection = InitializeDNSCMDZoneExportData()

                k = k + 1
                ReDim Preserve .Item(k)
                .Item(k).DisplayName = "Info"
                .Item(k).Description = "Display zone information"
                .Item(k).Switch = "/zoneinfo"
                .Item(k).SyntaxPosition = 4
                .Item(k).Index = k
                .Item(k).SubCommandsCollection = InitializeDNSCMDZoneInfoData()

                k = k + 1
                ReDim Preserve .Item(k)
                .Item(k).DisplayName = "Pause"
                .Item(k).Description = "Pause a zone"
                .Item(k).Switch = "/zonepause"
                .Item(k).SyntaxPosition = 4
                .Item(k).Index = k
                .Item(k).SubCommandsCollection = InitializeDNSCMDZonePauseData()

                k = k + 1
                ReDim Preserve .Item(k)
                .Item(k).DisplayName = "Print"
                .Item(k).Description = "Display all records in the zone"
                .Item(k).Switch = "/zoneprint"
                .Item(k).SyntaxPosition = 4
                .Item(k).Index = k
                ' Print is the only operation in this list that sets ExecuteOnDBLClick. The Help
                ' entries in the leaf lists set it as well.
                .Item(k).ExecuteOnDBLClick = True
                .Item(k).SubCommandsCollection = InitializeDNSCMDZonePrintData()

                k = k + 1
                ReDim Preserve .Item(k)
                .Item(k).DisplayName = "Reset"
                .Item(k).Description = ""
                .Item(k).SyntaxPosition = 4
                .Item(k).Index = k
                .Item(k).SubCommandsCollection = InitializeDNSCMDZoneResetData()


                k = k + 1
                ReDim Preserve .Item(k)
                .Item(k).DisplayName = "Refresh"
                .Item(k).Description = "Force a refresh of the secondary zone from the master zone"
                .Item(k).Switch = "/zonerefresh"
                .Item(k).SyntaxPosition = 4
                .Item(k).Index = k
                .Item(k).SubCommandsCollection = InitializeDNSCMDZoneRefreshData()

                k = k + 1
                ReDim Preserve .Item(k)
                .Item(k).DisplayName = "Reload"
                .Item(k).Description = "Reload a zone from its database"
                .Item(k).Switch = "/zonereload"
                .Item(k).SyntaxPosition = 4
                .Item(k).Index = k
                .Item(k).SubCommandsCollection = InitializeDNSCMDZoneReloadData()

                k = k + 1
                ReDim Preserve .Item(k)
                .Item(k).DisplayName = "Resume"
                .Item(k).Description = "Resume a zone"
                .Item(k).Switch = "/zoneresume"
                .Item(k).SyntaxPosition = 4
                .Item(k).Index = k
                .Item(k).SubCommandsCollection = InitializeDNSCMDZoneResumeData()


                k = k + 1
                ReDim Preserve .Item(k)
                .Item(k).DisplayName = "Update from DS"
                .Item(k).Description = "Update an Active Directory–integrated zone with data from Active Directory Domain Services (AD DS)"
                .Item(k).Switch = "/zoneupdatefromds"
                .Item(k).SyntaxPosition = 4
                .Item(k).Index = k
                .Item(k).SubCommandsCollection = InitializeDNSCMDZoneUpdateFromDSData()

                k = k + 1
                ReDim Preserve .Item(k)
                .Item(k).DisplayName = "Write back"
                .Item(k).Description = "Save zone data to a file"
                .Item(k).Switch = "/zonewriteback"
                .Item(k).SyntaxPosition = 4
                .Item(k).Index = k
                .Item(k).SubCommandsCollection = InitializeDNSCMDZoneWriteBackData()


                k = k + 1
                ReDim Preserve .Item(k)
                .Item(k).DisplayName = "Seize Keymaster"
                .Item(k).Description = "Seize the key master role for a zone"
                .Item(k).Switch = "/zoneseizekeymasterrole"
                .Item(k).SyntaxPosition = 4
                .Item(k).Index = k
                .Item(k).SubCommandsCollection = InitializeDNSCMDZoneSeizeKeymasterData()


                k = k + 1
                ReDim Preserve .Item(k)
                .Item(k).DisplayName = "Transfer keymaster"
                .Item(k).Description = "Transfer the key master role for a zone"
                .Item(k).Switch = "/zonetransferkeymasterrole"
                .Item(k).SyntaxPosition = 4
                .Item(k).Index = k
                .Item(k).SubCommandsCollection = InitializeDNSCMDZoneTransferKeymasterData()


                k = k + 1
                ReDim Preserve .Item(k)
                .Item(k).DisplayName = "Enum SKDs"
                .Item(k).Description = "Enumerate the signing key descriptors for a zone"
                .Item(k).Switch = "/zoneenumskds"
                .Item(k).SyntaxPosition = 4
                .Item(k).Index = k
                .Item(k).SubCommandsCollection = InitializeDNSCMDZoneTransferKeymasterData()


                k = k + 1
                ReDim Preserve .Item(k)
                .Item(k).DisplayName = "Add SKD"
                .Item(k).Description = "Create a new signing key descriptor for a zone"
                .Item(k).Switch = "/zoneaddskd"
                .Item(k).SyntaxPosition = 4
                .Item(k).Index = k
                .Item(k).SubCommandsCollection = InitializeDNSCMDZoneAddSKDData()


                k = k + 1
                ReDim Preserve .Item(k)
                .Item(k).DisplayName = "Delete SKD"
                .Item(k).Description = "Delete a signing key descriptor for a zone"
                .Item(k).Switch = "/zonedeleteskd"
                .Item(k).SyntaxPosition = 4
                .Item(k).Index = k
                .Item(k).SubCommandsCollection = InitializeDNSCMDZoneDeleteSKDData()


                k = k + 1
                ReDim Preserve .Item(k)
                .Item(k).DisplayName = "Modify SKD"
                .Item(k).Description = "Modify a signing key descriptor for a zone"
                .Item(k).Switch = "/zonemodifyskd"
                .Item(k).SyntaxPosition = 4
                .Item(k).Index = k
                .Item(k).SubCommandsCollection = InitializeDNSCMDZoneModifySKDData()

                k = k + 1
                ReDim Preserve .Item(k)
                .Item(k).DisplayName = "Val sign params"
                ' FullName is set on only a few entries, with the long form of an abbreviated
                ' DisplayName, as here for "Val sign params". Entries that skip it or set it to ""
                ' carry no long form.
                .Item(k).FullName = "Validate signing parameters"
                .Item(k).Description = "Validate DNSSEC online signing parameters for a zone"
                .Item(k).Switch = "/zonevalidatesigningparameters"
                .Item(k).SyntaxPosition = 4
                .Item(k).Index = k
                .Item(k).SubCommandsCollection = InitializeDNSCMDZoneTransferKeymasterData()


                k = k + 1
                ReDim Preserve .Item(k)
                .Item(k).DisplayName = "Set SKD state"
                .Item(k).FullName = ""
                .Item(k).Description = "Set Active and/or Standby keys for a signing key descriptor for a zone"
                .Item(k).Switch = "/zonesetskdstate"
                .Item(k).SyntaxPosition = 4
                .Item(k).Index = k
                .Item(k).SubCommandsCollection = InitializeDNSCMDZoneDeleteSKDData()


                k = k + 1
                ReDim Preserve .Item(k)
                .Item(k).DisplayName = "Get SKD state"
                .Item(k).FullName = ""
                .Item(k).Description = "Retrieve dynamic state for a signing key descriptor for a zone"
                .Item(k).Switch = "/zonegetskdstate"
                .Item(k).SyntaxPosition = 4
                .Item(k).Index = k
                .Item(k).SubCommandsCollection = InitializeDNSCMDZoneDeleteSKDData()

                k = k + 1
                ReDim Preserve .Item(k)
                .Item(k).DisplayName = "Perform KR"
                .Item(k).FullName = "Perform key rollover"
                .Item(k).Description = "Trigger a key rollover in a signing key descriptor for a zone"
                .Item(k).Switch = "/zoneperformkeyrollover"
                .Item(k).SyntaxPosition = 4
                .Item(k).Index = k
                .Item(k).SubCommandsCollection = InitializeDNSCMDZoneDeleteSKDData()


                k = k + 1
                ReDim Preserve .Item(k)
                .Item(k).DisplayName = "Poke KR"
                .Item(k).FullName = "Poke key rollover"
                .Item(k).Description = "Trigger a key rollover in a signing key descriptor for a zone"
                .Item(k).Switch = "/zonepokekeyrollover"
                .Item(k).SyntaxPosition = 4
                .Item(k).Index = k
                .Item(k).SubCommandsCollection = InitializeDNSCMDZoneDeleteSKDData()

                k = k + 1
                ReDim Preserve .Item(k)
                .Item(k).DisplayName = "Sign"
                .Item(k).FullName = ""
                .Item(k).Description = "Sign a zone using DNSSEC online signing parameters"
                .Item(k).Switch = "/zonesign"
                .Item(k).SyntaxPosition = 4
                .Item(k).Index = k
                .Item(k).SubCommandsCollection = InitializeDNSCMDZoneTransferKeymasterData()


                k = k + 1
                ReDim Preserve .Item(k)
                .Item(k).DisplayName = "Unsign"
                .Item(k).FullName = ""
                .Item(k).Description = "Remove DNSSEC signatures from a signed zone"
                .Item(k).Switch = "/zoneunsign"
                .Item(k).SyntaxPosition = 4
                .Item(k).Index = k
                .Item(k).SubCommandsCollection = InitializeDNSCMDZoneTransferKeymasterData()


                k = k + 1
                ReDim Preserve .Item(k)
                .Item(k).DisplayName = "Re-sign"
                .Item(k).FullName = ""
                .Item(k).Description = "Regenerate DNSSEC signatures in a signed zone"
                .Item(k).Switch = "/zoneresign"
                .Item(k).SyntaxPosition = 4
                .Item(k).Index = k
                .Item(k).SubCommandsCollection = InitializeDNSCMDZoneTransferKeymasterData()


            End With


            ' Count is written after every block has run, so it reflects the final k. With 27
            ' blocks, k ends at 26 and Count becomes 27, the array's upper bound plus one. Adding
            ' a block needs no change here.
            .Count = k + 1
        End With
    End Function

End Module

Module DNSCMDZoneAdd
    ''' <summary>
    ''' Builds the field list for the zone add operation: the shared server entry followed by ten
    ''' fields. Each field has an input control, a switch where it has one, a background color and a
    ''' syntax position. Unlike the zone list, the array is sized up front, so Count and the ReDim
    ''' bound must be changed together whenever a field is added or removed.
    ''' </summary>
    Public Function InitializeDNSCMDZoneAddData() As MyCommandItemCollection

        With InitializeDNSCMDZoneAddData

            ' Count 11 equals the upper bound 10 plus one. Items 1 through 10 are filled by index
            ' below, so a smaller bound would throw on the last With.
            .Count = 11
            ReDim .Item(10)
            .ExtractDataOfSelectedItemOnly = False
            ' Marks this list as a leaf. None of its items gets a SubCommandsCollection, unlike
            ' the entries in the zone list that point here.
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            ' ParentName names the command and switch this field list belongs to.
            .ParentName = "DNSCMD /ZoneAdd"

            ' Item(0) is replaced whole by the entry the shared server switch builder returns. Its
            ' Index, switch and position therefore come from that builder, not from this function.
            ' The same entry opens the other two leaf lists in this module.
            .Item(0) = _DNSCMD_Server_shared_switch.InitializeDNSCMDServerSharedSwitchData()


            With InitializeDNSCMDZoneAddData


                ' The zone name sets no Switch. It is auto-quoted and required, and position 6
                ' puts it right before the zone type at 7.
                With .Item(1)
                    .Index = 1
                    .DisplayName = "Zone Name"
                    .InputControlType = InputControlTypeEnum.TextBox
                    .AutoQuote = True
                    .IsRequired = True
                    ' Every data field in this list uses the group 1 background color. Only Help
                    ' uses a different one.
                    .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                    .SyntaxPosition = 6
                End With

                
                ' The zone type sets no Switch of its own, and each of the seven options carries
                ' one; picking Primary, for example, gives /primary. Count 7 matches the ReDim
                ' upper bound 6, and the two must change together.
                With .Item(2)
                    .Index = 2
                    .DisplayName = "Zone Type"
                    .InputControlType = InputControlTypeEnum.ComboBox
                    .ComboBoxItems.Count = 7
                    ReDim .ComboBoxItems.Item(6)
                    .ComboBoxItems.Item(0).DisplayName = "DSForwarder"
                    .ComboBoxItems.Item(0).Switch = "/dsforwarder"
                    .ComboBoxItems.Item(1).DisplayName = "DSPrimary"
                    .ComboBoxItems.Item(1).Switch = "/dsprimary"
                    .ComboBoxItems.Item(2).DisplayName = "DSStub"
                    .ComboBoxItems.Item(2).Switch = "/dsstub"
                    .ComboBoxItems.Item(3).DisplayName = "Forwarder"
                    .ComboBoxItems.Item(3).Switch = "/forwarder"
                    .ComboBoxItems.Item(4).DisplayName = "Primary"
                    .ComboBoxItems.Item(4).Switch = "/primary"
                    .ComboBoxItems.Item(5).DisplayName = "Secondary"
                    .ComboBoxItems.Item(5).Switch = "/secondary"
                    .ComboBoxItems.Item(6).DisplayName = "Stub"
                    .ComboBoxItems.Item(6).Switch = "/stub"

                    .ForceTextValueColorToSwitchColor = True
                    .ForceTextValueColorToSwitchColor = True

                    .IsRequired = True
                    .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                    .SyntaxPosition = 7
                End With

                
                ' The master address field is a plain text box with no Switch, and it is not
                ' marked required.
                With .Item(3)
                    .Index = 3
                    .DisplayName = "Master IP Address(es)"
                    .InputControlType = InputControlTypeEnum.TextBox
                    .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                    .SyntaxPosition = 8
                End With

                
                ' Unlike the zone type, this field has its own /directorypartition switch in
                ' addition to the option switches /domain, /forest and /legacy. It is also
                ' auto-quoted. Count 3 pairs with ReDim bound 2.
                With .Item(4)
                    .Index = 4
                    .DisplayName = "Directory Partition FQDN"
                    .Switch = "/directorypartition"
                    .InputControlType = InputControlTypeEnum.ComboBox
                    .ComboBoxItems.Count = 3
                    ReDim .ComboBoxItems.Item(2)
                    .ComboBoxItems.Item(0).DisplayName = "Domain"
                    .ComboBoxItems.Item(0).Switch = "/domain"

                    .ComboBoxItems.Item(1).DisplayName = "Forest"
                    .ComboBoxItems.Item(1).Switch = "/forest"


                    .ComboBoxItems.Item(2).DisplayName = "Legacy"
                    .ComboBoxItems.Item(2).Switch = "/legacy"

                    .AutoQuote = True
                    .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                    .SyntaxPosition = 9
                End With

                
                ' Timeout is a free text box under /timeout, and nothing here limits what can be
                ' typed into it.
                With .Item(5)
                    .Index = 5
                    .DisplayName = "Timeout"
                    .Switch = "/timeout"
                    .InputControlType = InputControlTypeEnum.TextBox
                    .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                    .SyntaxPosition = 10
                End With


                
                ' Slave and Load are check boxes that carry only a switch, with no typed value.
                ' Neither is marked required.
                With .Item(6)
                    .Index = 6
                    .DisplayName = "Slave"
                    .Switch = "/slave"
                    .InputControlType = InputControlTypeEnum.CheckBox
                    .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                    .SyntaxPosition = 11
                End With

                
                With .Item(7)
                    .Index = 7
                    .DisplayName = "Load"
                    .Switch = "/load"
                    .InputControlType = InputControlTypeEnum.CheckBox
                    .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                    .SyntaxPosition = 12
                End With

                
                ' File Name offers a save-file browse dialog and is auto-quoted like the zone
                ' name. It sits at position 13.
                With .Item(8)
                    .Index = 8
                    .DisplayName = "File Name"
                    .Switch = "/file"
                    .InputControlType = InputControlTypeEnum.TextBox
                    .AutoQuote = True
                    .BrowseDialogType = BrowseDialogTypeStruct.FileSave
                    .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                    .SyntaxPosition = 13
                End With

                ' The administrator name is given under the /a switch and is auto-quoted.
                With .Item(9)
                    .Index = 9
                    .DisplayName = "Admin Name"
                    .Switch = "/a"
                    .InputControlType = InputControlTypeEnum.TextBox
                    .AutoQuote = True
                    .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                    .SyntaxPosition = 14
                End With


                ' Help comes last at position 15, after the fields at 6 through 14. It uses the
                ' help background color instead of the group color, and IsHelpItem and
                ' ExecuteOnDBLClick set it apart from the data fields.
                With .Item(10)
                    .Index = 10
                    .DisplayName = "Help"
                    .Switch = "/?"
                    .ExecuteOnDBLClick = True
                    .PermanentBgColor = globalHelpItemBackgroundColoR_
                    .IsHelpItem = True
                    .SyntaxPosition = 15
                End With

            End With


        End With
    End Function
End Module

Module DNSCMDZoneChangeDirectoryPartition
    ''' <summary>
    ''' Builds the field list for moving a zone to another directory partition. It holds four items:
    ''' the shared server entry, a required zone name, a required partition choice and Help. Count 4
    ''' pairs with ReDim bound 3.
    ''' </summary>
    Public Function InitializeDNSCMDZoneChangeDirectoryPartitionData() As MyCommandItemCollection

        With InitializeDNSCMDZoneChangeDirectoryPartitionData

            .Count = 4
            ReDim .Item(3)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "DNSCMD /zoneChangeDirectoryPartition"

            ' As in the add list, the shared server entry replaces Item(0) whole, and only items 1
            ' to 3 are filled here.
            .Item(0) = _DNSCMD_Server_shared_switch.InitializeDNSCMDServerSharedSwitchData()


            With InitializeDNSCMDZoneChangeDirectoryPartitionData


                With .Item(1)
                    .Index = 1
                    .DisplayName = "Zone Name"
                    .InputControlType = InputControlTypeEnum.TextBox
                    .AutoQuote = True
                    .IsRequired = True
                    .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                    ' Positions in this list run 5, 6 and 7 across the three items filled here,
                    ' one lower than the zone name in the add list.
                    .SyntaxPosition = 5
                End With


                ' The partition is picked from the same three options as the add list's partition
                ' field. This entry sets no Switch and no AutoQuote of its own, so the only switch
                ' text belongs to the chosen option, such as /forest. Unlike the add list's field,
                ' it is required.
                With .Item(2)
                    .Index = 2
                    .DisplayName = "New Partition Name"
                    .InputControlType = InputControlTypeEnum.ComboBox
                    .ComboBoxItems.Count = 3
                    ReDim .ComboBoxItems.Item(2)
                    .ComboBoxItems.Item(0).DisplayName = "Domain"
                    .ComboBoxItems.Item(0).Switch = "/domain"

                    .ComboBoxItems.Item(1).DisplayName = "Forest"
                    .ComboBoxItems.Item(1).Switch = "/forest"


                    .ComboBoxItems.Item(2).DisplayName = "Legacy"
                    .ComboBoxItems.Item(2).Switch = "/legacy"

                    .IsRequired = True
                    ' Set as on the add list's zone type, the other combo box whose options alone
                    ' carry switches.
                    .ForceTextValueColorToSwitchColor = True
                    .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                    .SyntaxPosition = 6
                End With

                ' Help takes position 7, the last position in this list, and carries the same help
                ' flags as in the add list.
                With .Item(3)
                    .Index = 3
                    .DisplayName = "Help"
                    .Switch = "/?"
                    .ExecuteOnDBLClick = True
                    .PermanentBgColor = globalHelpItemBackgroundColoR_
                    .IsHelpItem = True
                    .SyntaxPosition = 7
                End With

            End With


        End With
    End Function
End Module

Module DNSCMDZoneDelete
    ''' <summary>
    ''' Builds the field list for deleting a zone. It holds five items: the shared server entry, a
    ''' required zone name, two check boxes and Help. Count 5 pairs with ReDim bound 4, and both
    ''' must change together.
    ''' </summary>
    Public Function InitializeDNSCMDZoneDeleteData() As MyCommandItemCollection

        With InitializeDNSCMDZoneDeleteData

            .Count = 5
            ReDim .Item(4)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "DNSCMD /ZoneDelete"

            ' The shared server entry fills Item(0) here too, so this list opens the same way as
            ' the other two leaf lists.
            .Item(0) = _DNSCMD_Server_shared_switch.InitializeDNSCMDServerSharedSwitchData()


            With InitializeDNSCMDZoneDeleteData


                ' The zone name is the only required field in this list. Like the other zone name
                ' fields, it sets no Switch and is auto-quoted.
                With .Item(1)
                    .Index = 1
                    .DisplayName = "Zone Name"
                    .InputControlType = InputControlTypeEnum.TextBox
                    .AutoQuote = True
                    .IsRequired = True
                    .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                    .SyntaxPosition = 5
                End With


                ' /dsdel and /f are check boxes that contribute only their switch, and neither is
                ' required. They sit at positions 6 and 7 after the zone name.
                With .Item(2)
                    .Index = 2
                    .DisplayName = "Delete From Active Directory"
                    .Switch = "/dsdel"
                    .InputControlType = InputControlTypeEnum.CheckBox
                    .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                    .SyntaxPosition = 6
                End With

                
                With .Item(3)
                    .Index = 3
                    .DisplayName = "Do Not Ask For Confirmation"
                    .Switch = "/f"
                    .InputControlType = InputControlTypeEnum.CheckBox
                    .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                    .SyntaxPosition = 7
                End With

                ' Help sits at position 8, after the fields at 5 through 7, with the same help
                ' color and flags as the other two leaf lists.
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


        End With
    End Function
End Module
