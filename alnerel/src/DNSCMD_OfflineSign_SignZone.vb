''' <summary>
''' Produces the full list of command-line options offered for signing a zone offline, returned as
''' one MyCommandItemCollection for the caller to render and read. Each option is a MyCommandItem
''' filled with display text, a switch, an input control kind and a syntax position, then appended
''' to the collection's Item array. Two counters, one for the array slot and one for the syntax
''' position, are advanced before every option, so the order of the blocks fixes both numberings.
''' Later options name earlier switches and their values as plain text in DependencyPolicies, so
''' those strings must match. Combo choices are numbered by SetComboBoxData and IncrementComboIndex,
''' and Count is written once, after the last option.
''' </summary>
Module DNSCMD_OfflineSign_SignZone

    ''' <summary>
    ''' Builds the option list for the /signzone sub-command. Each item's Index equals its array
    ''' slot, and SyntaxPosition rises in the same order, so a new option goes in at the place it
    ''' should appear and the counters number it. Help must stay last because Count is taken from
    ''' its index.
    ''' </summary>
    Public Function InitializeDNSCMDOfflineSignSignZoneData() As MyCommandItemCollection
        ' MyTempItem holds one option at a time and is replaced before each block.
        ' MyTempCollection is the object handed back, with every slot and Count filled.
        Dim MyTempItem As New MyCommandItem, MyTempCollection As New MyCommandItemCollection
        ' IndexOfCurrentItem starts at -1 so the first increment lands on slot 0. The syntax
        ' counter starts at 3 and gets +2 before the first own option, which puts /input at 5.
        ' Position 4 is where DNSCMD_OfflineSign places /signzone itself.
        Dim IndexOfCurrentItem As Integer = -1, CntrOfCurrentSyntaxPosition As Integer = 3

        ' Inside this block a leading dot names the collection. Each option block below opens its
        ' own nested With on MyTempItem, so a leading dot there names the item instead.
        With MyTempCollection
            ' False means every option in this list is used, not only a selected one, unlike the
            ' sub-command list in DNSCMD_OfflineSign.
            .ExtractDataOfSelectedItemOnly = False
            ' Set to True here and in the trust-anchor list, which is built the same way.
            .IsEndOfBranch = True
            ' -1 means nothing is selected. No item can have that index because slots start at 0.
            .CurrentlySelectedItemIndex = -1

            '/server shared switch
            IndexOfCurrentItem += 1
            ' Slot 0 is the shared /server item. The syntax counter is not advanced for it here,
            ' and none of its fields are set in this module.
            ReDim Preserve .Item(IndexOfCurrentItem)
            ' This assignment goes through the outer With, so .Item here is the same array the
            ' option blocks later reach as MyTempCollection.Item. The item is taken as returned
            ' and lands in slot 0.
            .Item(IndexOfCurrentItem) = _DNSCMD_Server_shared_switch.InitializeDNSCMDServerSharedSwitchData

            ' Start from a fresh item so that no field set for the previous option carries over
            ' into this one.
            MyTempItem = InitializeMyCommandItem()
            ' First own option, slot 1.
            IndexOfCurrentItem += 1
            ' +2 instead of +1 skips position 4, which /signzone takes, so /input is at 5 and
            ' every later option sits at its slot number plus 4.
            CntrOfCurrentSyntaxPosition += 2
            ' /input ends up at slot 1 and syntax position 5, which is 3 + 2.
            With MyTempItem
                .Index = IndexOfCurrentItem
                .DisplayName = "input file"
                .Switch = "/input"
                .InputControlType = InputControlTypeEnum.TextBox
                ' Opens a chooser for an existing file, while /output below asks for FileSave.
                .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
                ' Only /input, /output, /zone and /cert are marked required in this list.
                .IsRequired = True
                ' Every option from /input to /serial, 27 in all, sets AutoQuote to True. The help
                ' item does not set it.
                .AutoQuote = True
                ' All 27 options share this group colour, and only help uses a different one.
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CntrOfCurrentSyntaxPosition
            End With
            ' The array grows by one slot per option and keeps the earlier entries. The index is
            ' incremented first, so the new slot is exactly the one assigned on the next line.
            ReDim Preserve MyTempCollection.Item(IndexOfCurrentItem)
            ' Assigning right after the ReDim fills the slot before the next option grows the
            ' array again.
            MyTempCollection.Item(IndexOfCurrentItem) = MyTempItem

            ' /output goes to slot 2 and syntax position 6. From here on each option adds only 1
            ' to the syntax counter.
            MyTempItem = InitializeMyCommandItem()
            IndexOfCurrentItem += 1
            CntrOfCurrentSyntaxPosition += 1
            With MyTempItem
                .Index = IndexOfCurrentItem
                .DisplayName = "output file"
                .Switch = "/output"
                .InputControlType = InputControlTypeEnum.TextBox
                ' FileSave, unlike the FileOpen used for /input.
                .BrowseDialogType = BrowseDialogTypeStruct.FileSave
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CntrOfCurrentSyntaxPosition
            End With
            ReDim Preserve MyTempCollection.Item(IndexOfCurrentItem)
            MyTempCollection.Item(IndexOfCurrentItem) = MyTempItem

            ' /zone goes to slot 3 and syntax position 7.
            MyTempItem = InitializeMyCommandItem()
            IndexOfCurrentItem += 1
            CntrOfCurrentSyntaxPosition += 1
            With MyTempItem
                .Index = IndexOfCurrentItem
                .DisplayName = "zone name"
                .Switch = "/zone"
                ' No BrowseDialogType is set for /zone, so it keeps what InitializeMyCommandItem
                ' gave the fresh item.
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CntrOfCurrentSyntaxPosition
            End With
            ReDim Preserve MyTempCollection.Item(IndexOfCurrentItem)
            MyTempCollection.Item(IndexOfCurrentItem) = MyTempItem

            ' /keysetdir goes to slot 4 and syntax position 8.
            MyTempItem = InitializeMyCommandItem()
            IndexOfCurrentItem += 1
            CntrOfCurrentSyntaxPosition += 1
            With MyTempItem
                .Index = IndexOfCurrentItem
                .DisplayName = "Key set directory"
                .Switch = "/keysetdir"
                .InputControlType = InputControlTypeEnum.TextBox
                ' It is a folder chooser and, unlike the four options before it, it does not set
                ' IsRequired.
                .BrowseDialogType = BrowseDialogTypeStruct.Folder
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CntrOfCurrentSyntaxPosition
            End With
            ReDim Preserve MyTempCollection.Item(IndexOfCurrentItem)
            MyTempCollection.Item(IndexOfCurrentItem) = MyTempItem

            ' /genkeyset goes to slot 5 and syntax position 9.
            MyTempItem = InitializeMyCommandItem()
            IndexOfCurrentItem += 1
            CntrOfCurrentSyntaxPosition += 1
            With MyTempItem
                .Index = IndexOfCurrentItem
                .DisplayName = "Generate key set"
                .Switch = "/genkeyset"
                ' TextAndComboBox pairs a text field with a fixed list of choices. The values that
                ' can be chosen here are none, ksk and allkeys.
                .InputControlType = InputControlTypeEnum.TextAndComboBox
                .AutoQuote = True
                ' Each list opens with IncrementComboIndex(True, True), and each entry takes its
                ' index from IncrementComboIndex(False, False), so entries are numbered in the
                ' order they are added. Keep that pairing when adding or reordering choices.
                IncrementComboIndex(True, True)
                ' The second string is the value the option takes and the first is the text shown
                ' for it. SignScope below depends on this: its second strings are switches.
                SetComboBoxData(.ComboBoxItems, "Do not generate key set file for the zone being signed", "none", IncrementComboIndex(False, False))
                ' The choices appear in the order they are added, so the second entry takes the
                ' index after the first.
                SetComboBoxData(.ComboBoxItems, "Generate key set file for the zone being signed (key signing keys only)", "ksk", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "Generate key set file for the zone being signed (all keys)", "allkeys", IncrementComboIndex(False, False))
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CntrOfCurrentSyntaxPosition
            End With
            ReDim Preserve MyTempCollection.Item(IndexOfCurrentItem)
            MyTempCollection.Item(IndexOfCurrentItem) = MyTempItem

            ' /soaserial goes to slot 6 and syntax position 10.
            MyTempItem = InitializeMyCommandItem()
            IndexOfCurrentItem += 1
            CntrOfCurrentSyntaxPosition += 1
            With MyTempItem
                .Index = IndexOfCurrentItem
                .DisplayName = "SOA serial"
                .Switch = "/soaserial"
                .InputControlType = InputControlTypeEnum.TextAndComboBox
                .AutoQuote = True
                IncrementComboIndex(True, True)
                ' The choices are keep and increment. These two entries are numbered by the first
                ' two calls after the opening IncrementComboIndex(True, True).
                SetComboBoxData(.ComboBoxItems, "Keep original SOA record serial number", "keep", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "Increment the SOA record serial number before signing", "increment", IncrementComboIndex(False, False))
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CntrOfCurrentSyntaxPosition
            End With
            ReDim Preserve MyTempCollection.Item(IndexOfCurrentItem)
            MyTempCollection.Item(IndexOfCurrentItem) = MyTempItem

            ' /dnskey goes to slot 7 and syntax position 11.
            MyTempItem = InitializeMyCommandItem()
            IndexOfCurrentItem += 1
            CntrOfCurrentSyntaxPosition += 1
            With MyTempItem
                .Index = IndexOfCurrentItem
                .DisplayName = "DNS key"
                .Switch = "/dnskey"
                .InputControlType = InputControlTypeEnum.TextAndComboBox
                .AutoQuote = True
                IncrementComboIndex(True, True)
                ' The values nochange, add and replace also appear under /ds. Each item fills its
                ' own ComboBoxItems, so the two lists do not share entries.
                SetComboBoxData(.ComboBoxItems, "The signing process will not change the DNSKEY record set at the zone root", "nochange", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "The signing process will add new DNSKEY records", "add", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "Remove existing zone root DNSKEY record & add new DNSKEY record during signing", "replace", IncrementComboIndex(False, False))
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CntrOfCurrentSyntaxPosition
            End With
            ReDim Preserve MyTempCollection.Item(IndexOfCurrentItem)
            MyTempCollection.Item(IndexOfCurrentItem) = MyTempItem

            ' /ds goes to slot 8 and syntax position 12.
            MyTempItem = InitializeMyCommandItem()
            IndexOfCurrentItem += 1
            CntrOfCurrentSyntaxPosition += 1
            With MyTempItem
                .Index = IndexOfCurrentItem
                .DisplayName = "DS"
                .Switch = "/ds"
                .InputControlType = InputControlTypeEnum.TextAndComboBox
                .AutoQuote = True
                IncrementComboIndex(True, True)
                ' The values are the same as for /dnskey, and only the display text differs.
                SetComboBoxData(.ComboBoxItems, "The signing process will not change the DS record set at delegation points", "nochange", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "The signing process will add new DS records to delegation points", "add", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "Remove existing delegation point DS record & create new DS record during signing", "replace", IncrementComboIndex(False, False))
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CntrOfCurrentSyntaxPosition
            End With
            ReDim Preserve MyTempCollection.Item(IndexOfCurrentItem)
            MyTempCollection.Item(IndexOfCurrentItem) = MyTempItem

            ' /nsectype goes to slot 9 and syntax position 13. It is the option that the five
            ' NSEC3 options name.
            MyTempItem = InitializeMyCommandItem()
            IndexOfCurrentItem += 1
            CntrOfCurrentSyntaxPosition += 1
            With MyTempItem
                .Index = IndexOfCurrentItem
                .DisplayName = "NSEC type"
                .Switch = "/nsectype"
                .InputControlType = InputControlTypeEnum.TextAndComboBox
                .AutoQuote = True
                IncrementComboIndex(True, True)
                SetComboBoxData(.ComboBoxItems, "NSEC (default)", "nsec", IncrementComboIndex(False, False))
                ' This value text, nsec3, is the one spelled out in the policies of slots 10 to
                ' 14.
                SetComboBoxData(.ComboBoxItems, "NSEC3", "nsec3", IncrementComboIndex(False, False))
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CntrOfCurrentSyntaxPosition
            End With
            ReDim Preserve MyTempCollection.Item(IndexOfCurrentItem)
            MyTempCollection.Item(IndexOfCurrentItem) = MyTempItem

            ' /nsec3hashalg goes to slot 10 and syntax position 14.
            MyTempItem = InitializeMyCommandItem()
            IndexOfCurrentItem += 1
            CntrOfCurrentSyntaxPosition += 1
            With MyTempItem
                .Index = IndexOfCurrentItem
                .DisplayName = "NSEC3 hash Algorithm"
                .Switch = "/nsec3hashalg"
                ' This option and the next four NSEC3 options carry the same policy, which names
                ' /nsectype with the value nsec3. The policy refers to switch and value text, so
                ' renaming either one means updating all five strings.
                .DependencyPolicies = "/nsectype nsec3^14~24"
                ' It is a free-text field, and nothing in this function checks the value typed.
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CntrOfCurrentSyntaxPosition
            End With
            ReDim Preserve MyTempCollection.Item(IndexOfCurrentItem)
            MyTempCollection.Item(IndexOfCurrentItem) = MyTempItem

            ' /nsec3flags goes to slot 11 and syntax position 15.
            MyTempItem = InitializeMyCommandItem()
            IndexOfCurrentItem += 1
            CntrOfCurrentSyntaxPosition += 1
            With MyTempItem
                .Index = IndexOfCurrentItem
                .DisplayName = "NSEC3 flags"
                .Switch = "/nsec3flags"
                ' It uses the same policy string as /nsec3hashalg, written out again in full.
                .DependencyPolicies = "/nsectype nsec3^14~24"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CntrOfCurrentSyntaxPosition
            End With
            ReDim Preserve MyTempCollection.Item(IndexOfCurrentItem)
            MyTempCollection.Item(IndexOfCurrentItem) = MyTempItem

            ' /nsec3iter goes to slot 12 and syntax position 16.
            MyTempItem = InitializeMyCommandItem()
            IndexOfCurrentItem += 1
            CntrOfCurrentSyntaxPosition += 1
            With MyTempItem
                .Index = IndexOfCurrentItem
                .DisplayName = "NSEC3 iterations"
                .Switch = "/nsec3iter"
                .DependencyPolicies = "/nsectype nsec3^14~24"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CntrOfCurrentSyntaxPosition
            End With
            ReDim Preserve MyTempCollection.Item(IndexOfCurrentItem)
            MyTempCollection.Item(IndexOfCurrentItem) = MyTempItem

            ' /nsec3randomsaltlength goes to slot 13 and syntax position 17.
            MyTempItem = InitializeMyCommandItem()
            IndexOfCurrentItem += 1
            CntrOfCurrentSyntaxPosition += 1
            With MyTempItem
                .Index = IndexOfCurrentItem
                .DisplayName = "NSEC3 random salt length"
                .Switch = "/nsec3randomsaltlength"
                .DependencyPolicies = "/nsectype nsec3^14~24"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CntrOfCurrentSyntaxPosition
            End With
            ReDim Preserve MyTempCollection.Item(IndexOfCurrentItem)
            MyTempCollection.Item(IndexOfCurrentItem) = MyTempItem

            ' /nsec3usersalt goes to slot 14 and syntax position 18. It is the last of the five
            ' options that depend on /nsectype.
            MyTempItem = InitializeMyCommandItem()
            IndexOfCurrentItem += 1
            CntrOfCurrentSyntaxPosition += 1
            With MyTempItem
                .Index = IndexOfCurrentItem
                .DisplayName = "NSEC3 user salt"
                .Switch = "/nsec3usersalt"
                .DependencyPolicies = "/nsectype nsec3^14~24"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CntrOfCurrentSyntaxPosition
            End With
            ReDim Preserve MyTempCollection.Item(IndexOfCurrentItem)
            MyTempCollection.Item(IndexOfCurrentItem) = MyTempItem

            ' /addkey goes to slot 15 and syntax position 19. It has no policy of its own, but
            ' /alg and /keyflags name it.
            MyTempItem = InitializeMyCommandItem()
            IndexOfCurrentItem += 1
            CntrOfCurrentSyntaxPosition += 1
            With MyTempItem
                .Index = IndexOfCurrentItem
                .DisplayName = "Add key"
                .Switch = "/addkey"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CntrOfCurrentSyntaxPosition
            End With
            ReDim Preserve MyTempCollection.Item(IndexOfCurrentItem)
            MyTempCollection.Item(IndexOfCurrentItem) = MyTempItem

            ' /signkey goes to slot 16 and syntax position 20. Eleven later options, from
            ' SignScope to /serial, name it in their policies.
            MyTempItem = InitializeMyCommandItem()
            IndexOfCurrentItem += 1
            CntrOfCurrentSyntaxPosition += 1
            With MyTempItem
                .Index = IndexOfCurrentItem
                .DisplayName = "Sign key"
                .Switch = "/signkey"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CntrOfCurrentSyntaxPosition
            End With
            ReDim Preserve MyTempCollection.Item(IndexOfCurrentItem)
            MyTempCollection.Item(IndexOfCurrentItem) = MyTempItem

            ' SignScope goes to slot 17 and syntax position 21.
            MyTempItem = InitializeMyCommandItem()
            IndexOfCurrentItem += 1
            CntrOfCurrentSyntaxPosition += 1
            With MyTempItem
                .Index = IndexOfCurrentItem
                .DisplayName = "SignScope"
                ' No Switch is set here. The chosen value is itself the switch, /allrr or
                ' /dnskeyonly, and ForceTextValueColorToSwitchColor shows that value in the switch
                ' colour.
                .DependencyPolicies = "/signkey^14~24"
                .InputControlType = InputControlTypeEnum.TextAndComboBox
                .AutoQuote = True
                IncrementComboIndex(True, True)
                ' Here the value strings start with a slash, unlike every other combo in this
                ' list.
                SetComboBoxData(.ComboBoxItems, "Key will be used to sign all records", "/allrr", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "Key will be used to sign DNSKEY record set at zone root only", "/dnskeyonly", IncrementComboIndex(False, False))
                ' Only SignScope sets this flag in this list.
                .ForceTextValueColorToSwitchColor = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CntrOfCurrentSyntaxPosition
            End With
            ReDim Preserve MyTempCollection.Item(IndexOfCurrentItem)
            MyTempCollection.Item(IndexOfCurrentItem) = MyTempItem

            ' /validfrom goes to slot 18 and syntax position 22.
            MyTempItem = InitializeMyCommandItem()
            IndexOfCurrentItem += 1
            CntrOfCurrentSyntaxPosition += 1
            With MyTempItem
                .Index = IndexOfCurrentItem
                .DisplayName = "Valid from"
                .Switch = "/validfrom"
                .DependencyPolicies = "/signkey^14~24"
                ' It takes free text, and this function applies no format or range to it.
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CntrOfCurrentSyntaxPosition
            End With
            ReDim Preserve MyTempCollection.Item(IndexOfCurrentItem)
            MyTempCollection.Item(IndexOfCurrentItem) = MyTempItem

            ' /validto goes to slot 19 and syntax position 23. Its policy is the same as the one
            ' for /validfrom.
            MyTempItem = InitializeMyCommandItem()
            IndexOfCurrentItem += 1
            CntrOfCurrentSyntaxPosition += 1
            With MyTempItem
                .Index = IndexOfCurrentItem
                .DisplayName = "Valid to"
                .Switch = "/validto"
                .DependencyPolicies = "/signkey^14~24"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CntrOfCurrentSyntaxPosition
            End With
            ReDim Preserve MyTempCollection.Item(IndexOfCurrentItem)
            MyTempCollection.Item(IndexOfCurrentItem) = MyTempItem

            ' /alg goes to slot 20 and syntax position 24.
            MyTempItem = InitializeMyCommandItem()
            IndexOfCurrentItem += 1
            CntrOfCurrentSyntaxPosition += 1
            With MyTempItem
                .Index = IndexOfCurrentItem
                .DisplayName = "key algorithm mnemonic string"
                .Switch = "/alg"
                ' The comma separates two policies, one naming /addkey and one naming /signkey.
                ' Both use the same suffix as the other /signkey options such as /validfrom.
                .DependencyPolicies = "/addkey^14~24,/signkey^14~24"
                ' Unlike the /nsectype options, this one names two switches, so its policy string
                ' is a list.
                .InputControlType = InputControlTypeEnum.TextAndComboBox
                .AutoQuote = True
                IncrementComboIndex(True, True)
                ' For each algorithm the shown text and the value are the same string, so a rename
                ' has to change both arguments.
                SetComboBoxData(.ComboBoxItems, "RSASHA1", "RSASHA1", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "NSEC3RSASHA1", "NSEC3RSASHA1", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "RSASHA256", "RSASHA256", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "RSASHA512", "RSASHA512", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "ECDSAP256SHA256", "ECDSAP256SHA256", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "ECDSAP384SHA384", "ECDSAP384SHA384", IncrementComboIndex(False, False))
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CntrOfCurrentSyntaxPosition
            End With
            ReDim Preserve MyTempCollection.Item(IndexOfCurrentItem)
            MyTempCollection.Item(IndexOfCurrentItem) = MyTempItem

            ' /keyflags goes to slot 21 and syntax position 25. It carries the same two policies
            ' as /alg.
            MyTempItem = InitializeMyCommandItem()
            IndexOfCurrentItem += 1
            CntrOfCurrentSyntaxPosition += 1
            With MyTempItem
                .Index = IndexOfCurrentItem
                .DisplayName = "Key flags"
                .Switch = "/keyflags"
                .DependencyPolicies = "/addkey^14~24,/signkey^14~24"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CntrOfCurrentSyntaxPosition
            End With
            ReDim Preserve MyTempCollection.Item(IndexOfCurrentItem)
            MyTempCollection.Item(IndexOfCurrentItem) = MyTempItem

            ' /cert goes to slot 22 and syntax position 26.
            MyTempItem = InitializeMyCommandItem()
            IndexOfCurrentItem += 1
            CntrOfCurrentSyntaxPosition += 1
            With MyTempItem
                .Index = IndexOfCurrentItem
                .DisplayName = "Certificate"
                .Switch = "/cert"
                ' The certificate fields (/cert, /friendlyname, /subject, /issuer, /serial) pair
                ' /signkey with ^1~2, while /type and the validity options use ^14~24. A new
                ' certificate option should take the suffix of the group it joins. /cert is also
                ' the only dependent option that sets IsRequired.
                .DependencyPolicies = "/signkey^1~2"
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CntrOfCurrentSyntaxPosition
            End With
            ReDim Preserve MyTempCollection.Item(IndexOfCurrentItem)
            MyTempCollection.Item(IndexOfCurrentItem) = MyTempItem

            ' /type goes to slot 23 and syntax position 27.
            MyTempItem = InitializeMyCommandItem()
            IndexOfCurrentItem += 1
            CntrOfCurrentSyntaxPosition += 1
            With MyTempItem
                .Index = IndexOfCurrentItem
                .DisplayName = "Certificate type"
                .Switch = "/type"
                .DependencyPolicies = "/signkey^14~24"
                .InputControlType = InputControlTypeEnum.TextAndComboBox
                .AutoQuote = True
                IncrementComboIndex(True, True)
                ' The displayed text is capitalised, but the values passed are the lower-case
                ' machine and user.
                SetComboBoxData(.ComboBoxItems, "Machine", "machine", IncrementComboIndex(False, False))
                SetComboBoxData(.ComboBoxItems, "User", "user", IncrementComboIndex(False, False))
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CntrOfCurrentSyntaxPosition
            End With
            ReDim Preserve MyTempCollection.Item(IndexOfCurrentItem)
            MyTempCollection.Item(IndexOfCurrentItem) = MyTempItem

            ' /friendlyname goes to slot 24 and syntax position 28.
            MyTempItem = InitializeMyCommandItem()
            IndexOfCurrentItem += 1
            CntrOfCurrentSyntaxPosition += 1
            With MyTempItem
                .Index = IndexOfCurrentItem
                .DisplayName = "Friendly name"
                .Switch = "/friendlyname"
                .DependencyPolicies = "/signkey^1~2"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CntrOfCurrentSyntaxPosition
            End With
            ReDim Preserve MyTempCollection.Item(IndexOfCurrentItem)
            MyTempCollection.Item(IndexOfCurrentItem) = MyTempItem

            ' /subject goes to slot 25 and syntax position 29.
            MyTempItem = InitializeMyCommandItem()
            IndexOfCurrentItem += 1
            CntrOfCurrentSyntaxPosition += 1
            With MyTempItem
                .Index = IndexOfCurrentItem
                .DisplayName = "Subject"
                .Switch = "/subject"
                .DependencyPolicies = "/signkey^1~2"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CntrOfCurrentSyntaxPosition
            End With
            ReDim Preserve MyTempCollection.Item(IndexOfCurrentItem)
            MyTempCollection.Item(IndexOfCurrentItem) = MyTempItem

            ' /issuer goes to slot 26 and syntax position 30.
            MyTempItem = InitializeMyCommandItem()
            IndexOfCurrentItem += 1
            CntrOfCurrentSyntaxPosition += 1
            With MyTempItem
                .Index = IndexOfCurrentItem
                .DisplayName = "Issuer"
                .Switch = "/issuer"
                .DependencyPolicies = "/signkey^1~2"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CntrOfCurrentSyntaxPosition
            End With
            ReDim Preserve MyTempCollection.Item(IndexOfCurrentItem)
            MyTempCollection.Item(IndexOfCurrentItem) = MyTempItem

            ' /serial goes to slot 27 and syntax position 31. It is the last real option, so
            ' anything added after it must still come before help.
            MyTempItem = InitializeMyCommandItem()
            IndexOfCurrentItem += 1
            CntrOfCurrentSyntaxPosition += 1
            With MyTempItem
                .Index = IndexOfCurrentItem
                .DisplayName = "Serial number"
                .Switch = "/serial"
                .DependencyPolicies = "/signkey^1~2"
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = CntrOfCurrentSyntaxPosition
            End With
            ReDim Preserve MyTempCollection.Item(IndexOfCurrentItem)
            MyTempCollection.Item(IndexOfCurrentItem) = MyTempItem

            ' Help stays last because Count below is its index plus one. With 28 options before
            ' it, help sits in slot 28 at syntax position 32, and Count is 29.
            Dim helpItem As New MyCommandItem
            ' The help item is built with New rather than InitializeMyCommandItem, so it gets only
            ' the type's default values plus the fields set here.
            IndexOfCurrentItem += 1
            CntrOfCurrentSyntaxPosition += 1
            ' InputControlType, AutoQuote, IsRequired and DependencyPolicies are not set for help.
            With helpItem
                .Index = IndexOfCurrentItem
                .DisplayName = "Help"
                .Switch = "/?"
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                ' No other item built in this function sets IsHelpItem.
                .IsHelpItem = True
                .SyntaxPosition = CntrOfCurrentSyntaxPosition
            End With
            ReDim Preserve MyTempCollection.Item(IndexOfCurrentItem)
            MyTempCollection.Item(IndexOfCurrentItem) = helpItem

            ' Count is not derived from the array length. It has to be set after the last ReDim so
            ' that it matches the slots filled.
            .Count = IndexOfCurrentItem + 1
        End With

        ' A new collection is created at the top of every call, so repeated calls never append to
        ' an earlier list.
        Return MyTempCollection
    End Function

End Module
