''' <summary>
''' Fills the menu collection behind the DNSCMD /RecordAdd command and returns it. Slot 0 holds the
''' shared server entry, followed by Zone and Node Name pickers, three optional settings, the record
''' type and its data, and Help in slot 8. Count is set before the ReDim that sizes Item, and one
''' working variable is reset to Nothing, filled and stored for each slot from 1 to 8 in order. The
''' three combo boxes size their ComboBoxItems the same way, setting Count first and running ReDim
''' second. Four entries are marked required: Zone, Node Name, Resource Record Type and Resource
''' Record Data.
''' </summary>
Module DNSCMDRecordAdd
    ''' <summary>
    ''' Builds the menu data for "DNSCMD /RecordAdd". It holds the shared switch entry, zone, node,
    ''' three options, record type and record data, then Help.
    ''' </summary>
    Public Function InitializeDNSCMDRecordAddData() As MyCommandItemCollection

        ' One working variable is reused for all eight built entries. Resetting it to Nothing at
        ' the start of each block clears the previous entry's fields. Without it, Node Name would
        ' inherit AutoQuote True from Zone, and Aging would inherit the ComboBox type and
        ' IsRequired True from Node Name.
        Dim _4thCascadingMenuItem As MyCommandItem
        ' The function name is the return variable. The With block fills it, and End Function
        ' hands it back without a Return statement.
        With InitializeDNSCMDRecordAddData

            ' Count 9 sizes Item for indexes 0 to 8. SyntaxPosition is Index plus 4 throughout:
            ' Index 1 is at 5 and Index 8 is at 12.
            .Count = 9
            ' Every slot from Item(0) to Item(8) is assigned below, and Count must match that
            ' range. A slot left out would come back as a default entry.
            ReDim .Item(.Count - 1)

            ' These flags take the same values as in the EnumZones and NodeDelete builders.
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1 'Initial or default value
            .ParentName = "DNSCMD /RecordAdd"


            '1** Shared Switch
            .Item(0) = _DNSCMD_Server_shared_switch.InitializeDNSCMDServerSharedSwitchData

            '2ND********************************************************
            _4thCascadingMenuItem = Nothing
            ' Zone and Node Name take positions 5 and 6, ahead of the optional settings at 7 to 9.
            _4thCascadingMenuItem.Index = 1
            _4thCascadingMenuItem.DisplayName = "Zone"
            _4thCascadingMenuItem.InputControlType = InputControlTypeEnum.ComboBox

            ' Only "Root Hints" is offered here, while NodeDelete also offers "Cache". Count 1
            ' gives a single slot, index 0.
            _4thCascadingMenuItem.ComboBoxItems.Count = 1
            ' This ReDim must come after the Count line. With Count still 0 from the reset, ReDim
            ' would use an upper bound of 0 minus 1 and make an empty array, so the Item(0)
            ' assignments below would throw IndexOutOfRangeException.
            ReDim _4thCascadingMenuItem.ComboBoxItems.Item(_4thCascadingMenuItem.ComboBoxItems.Count - 1)

            ' Here the label, Root Hints, and the Switch, /roothints, differ. In the record type
            ' list below, each label equals its switch.
            _4thCascadingMenuItem.ComboBoxItems.Item(0).DisplayName = "Root Hints"
            _4thCascadingMenuItem.ComboBoxItems.Item(0).Switch = "/roothints"


            _4thCascadingMenuItem.AutoQuote = True 'ComboBoxItems.Item(0).DisplayName can contain spaces
            _4thCascadingMenuItem.IsRequired = True
            _4thCascadingMenuItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            _4thCascadingMenuItem.SyntaxPosition = 5
            .Item(1) = _4thCascadingMenuItem

            '_3RD ******************************************************
            _4thCascadingMenuItem = Nothing
            _4thCascadingMenuItem.Index = 2
            _4thCascadingMenuItem.DisplayName = "Node Name"
            _4thCascadingMenuItem.InputControlType = InputControlTypeEnum.ComboBox


            ' "Zone Root" maps to "@" as in NodeDelete. AutoQuote is left False by the reset.
            _4thCascadingMenuItem.ComboBoxItems.Count = 1
            ReDim _4thCascadingMenuItem.ComboBoxItems.Item(_4thCascadingMenuItem.ComboBoxItems.Count - 1)

            _4thCascadingMenuItem.ComboBoxItems.Item(0).DisplayName = "Zone Root"
            _4thCascadingMenuItem.ComboBoxItems.Item(0).Switch = "@"


            _4thCascadingMenuItem.IsRequired = True
            _4thCascadingMenuItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            _4thCascadingMenuItem.SyntaxPosition = 6
            .Item(2) = _4thCascadingMenuItem

            '_4th ******************************************************
            _4thCascadingMenuItem = Nothing
            _4thCascadingMenuItem.Index = 3
            ' Aging, Open ACL and TTL leave IsRequired at its reset value. That makes them the
            ' optional entries between the required Node Name and the required record type.
            _4thCascadingMenuItem.DisplayName = "Aging"
            _4thCascadingMenuItem.Switch = "/aging"
            _4thCascadingMenuItem.InputControlType = InputControlTypeEnum.CheckBox
            _4thCascadingMenuItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            _4thCascadingMenuItem.SyntaxPosition = 7
            .Item(3) = _4thCascadingMenuItem

            '_5th ******************************************************
            _4thCascadingMenuItem = Nothing
            _4thCascadingMenuItem.Index = 4
            _4thCascadingMenuItem.DisplayName = "Open ACL"
            _4thCascadingMenuItem.Switch = "/openacl"
            _4thCascadingMenuItem.InputControlType = InputControlTypeEnum.CheckBox
            _4thCascadingMenuItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            _4thCascadingMenuItem.SyntaxPosition = 8
            .Item(4) = _4thCascadingMenuItem

            '_6th ******************************************************
            _4thCascadingMenuItem = Nothing
            ' TTL is a typed value with its own switch, and it is not required.
            _4thCascadingMenuItem.Index = 5
            _4thCascadingMenuItem.DisplayName = "TTL"
            _4thCascadingMenuItem.Switch = "/ttl"
            ' This text box leaves AutoQuote at its reset value, while the partition-name text box
            ' in EnumZones turns it on.
            _4thCascadingMenuItem.InputControlType = InputControlTypeEnum.TextBox
            _4thCascadingMenuItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            _4thCascadingMenuItem.SyntaxPosition = 9
            .Item(5) = _4thCascadingMenuItem

            '3RD ******************************************************
            _4thCascadingMenuItem = Nothing
            ' Slot 6 sits at position 10, so the record type comes after TTL at 9 and before the
            ' record data at 11.
            _4thCascadingMenuItem.Index = 6
            _4thCascadingMenuItem.DisplayName = "Resource Record Type"
            _4thCascadingMenuItem.InputControlType = InputControlTypeEnum.ComboBox

            ' 27 record types fill indexes 0 to 26, so adding a type means raising this Count too.
            ' Each display name is the same as its switch.
            _4thCascadingMenuItem.ComboBoxItems.Count = 27
            ' Count 27 makes ReDim use an upper bound of 26, which is exactly the index of X25,
            ' the last assignment below.
            ReDim _4thCascadingMenuItem.ComboBoxItems.Item(_4thCascadingMenuItem.ComboBoxItems.Count - 1)

            ' Every choice is assigned by an explicit index. Inserting a type in the middle
            ' therefore means shifting the index of each later assignment as well as raising
            ' Count.
            _4thCascadingMenuItem.ComboBoxItems.Item(0).DisplayName = "A"
            _4thCascadingMenuItem.ComboBoxItems.Item(0).Switch = "A"

            _4thCascadingMenuItem.ComboBoxItems.Item(1).DisplayName = "AAAA"
            _4thCascadingMenuItem.ComboBoxItems.Item(1).Switch = "AAAA"

            _4thCascadingMenuItem.ComboBoxItems.Item(2).DisplayName = "AFSDB"
            _4thCascadingMenuItem.ComboBoxItems.Item(2).Switch = "AFSDB"

            _4thCascadingMenuItem.ComboBoxItems.Item(3).DisplayName = "CNAME"
            _4thCascadingMenuItem.ComboBoxItems.Item(3).Switch = "CNAME"

            _4thCascadingMenuItem.ComboBoxItems.Item(4).DisplayName = "HINFO"
            _4thCascadingMenuItem.ComboBoxItems.Item(4).Switch = "HINFO"

            _4thCascadingMenuItem.ComboBoxItems.Item(5).DisplayName = "ISDN"
            _4thCascadingMenuItem.ComboBoxItems.Item(5).Switch = "ISDN"

            _4thCascadingMenuItem.ComboBoxItems.Item(6).DisplayName = "KEY"
            _4thCascadingMenuItem.ComboBoxItems.Item(6).Switch = "KEY"

            _4thCascadingMenuItem.ComboBoxItems.Item(7).DisplayName = "MB"
            _4thCascadingMenuItem.ComboBoxItems.Item(7).Switch = "MB"

            _4thCascadingMenuItem.ComboBoxItems.Item(8).DisplayName = "MD"
            _4thCascadingMenuItem.ComboBoxItems.Item(8).Switch = "MD"

            _4thCascadingMenuItem.ComboBoxItems.Item(9).DisplayName = "MF"
            _4thCascadingMenuItem.ComboBoxItems.Item(9).Switch = "MF"

            _4thCascadingMenuItem.ComboBoxItems.Item(10).DisplayName = "MG"
            _4thCascadingMenuItem.ComboBoxItems.Item(10).Switch = "MG"

            _4thCascadingMenuItem.ComboBoxItems.Item(11).DisplayName = "MR"
            _4thCascadingMenuItem.ComboBoxItems.Item(11).Switch = "MR"

            _4thCascadingMenuItem.ComboBoxItems.Item(12).DisplayName = "MINFO"
            _4thCascadingMenuItem.ComboBoxItems.Item(12).Switch = "MINFO"

            _4thCascadingMenuItem.ComboBoxItems.Item(13).DisplayName = "MX"
            _4thCascadingMenuItem.ComboBoxItems.Item(13).Switch = "MX"

            _4thCascadingMenuItem.ComboBoxItems.Item(14).DisplayName = "NS"
            _4thCascadingMenuItem.ComboBoxItems.Item(14).Switch = "NS"

            _4thCascadingMenuItem.ComboBoxItems.Item(15).DisplayName = "NXT"
            _4thCascadingMenuItem.ComboBoxItems.Item(15).Switch = "NXT"

            _4thCascadingMenuItem.ComboBoxItems.Item(16).DisplayName = "PTR"
            _4thCascadingMenuItem.ComboBoxItems.Item(16).Switch = "PTR"

            _4thCascadingMenuItem.ComboBoxItems.Item(17).DisplayName = "RP"
            _4thCascadingMenuItem.ComboBoxItems.Item(17).Switch = "RP"

            _4thCascadingMenuItem.ComboBoxItems.Item(18).DisplayName = "RT"
            _4thCascadingMenuItem.ComboBoxItems.Item(18).Switch = "RT"

            _4thCascadingMenuItem.ComboBoxItems.Item(19).DisplayName = "SIG"
            _4thCascadingMenuItem.ComboBoxItems.Item(19).Switch = "SIG"

            _4thCascadingMenuItem.ComboBoxItems.Item(20).DisplayName = "SOA"
            _4thCascadingMenuItem.ComboBoxItems.Item(20).Switch = "SOA"

            _4thCascadingMenuItem.ComboBoxItems.Item(21).DisplayName = "SRV"
            _4thCascadingMenuItem.ComboBoxItems.Item(21).Switch = "SRV"

            _4thCascadingMenuItem.ComboBoxItems.Item(22).DisplayName = "TXT"
            _4thCascadingMenuItem.ComboBoxItems.Item(22).Switch = "TXT"

            _4thCascadingMenuItem.ComboBoxItems.Item(23).DisplayName = "WINS"
            _4thCascadingMenuItem.ComboBoxItems.Item(23).Switch = "WINS"

            _4thCascadingMenuItem.ComboBoxItems.Item(24).DisplayName = "WINSR"
            _4thCascadingMenuItem.ComboBoxItems.Item(24).Switch = "WINSR"

            _4thCascadingMenuItem.ComboBoxItems.Item(25).DisplayName = "WKS"
            _4thCascadingMenuItem.ComboBoxItems.Item(25).Switch = "WKS"

            ' X25 fills the final slot. A twenty-eighth type would need Count raised to 28 before
            ' the ReDim, or its assignment would fall outside the array.
            _4thCascadingMenuItem.ComboBoxItems.Item(26).DisplayName = "X25"
            _4thCascadingMenuItem.ComboBoxItems.Item(26).Switch = "X25"


            _4thCascadingMenuItem.AutoQuote = True 'ComboBoxItems.Item(0).DisplayName can contain spaces
            _4thCascadingMenuItem.IsRequired = True
            _4thCascadingMenuItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' The type at 10 comes right before the data at 11, and both are required.
            _4thCascadingMenuItem.SyntaxPosition = 10
            .Item(6) = _4thCascadingMenuItem


            '_4th ******************************************************
            _4thCascadingMenuItem = Nothing
            _4thCascadingMenuItem.Index = 7
            _4thCascadingMenuItem.DisplayName = "Resource Record Data"
            ' The data entry has no Switch and no AutoQuote. Only its position, 11, places it
            ' after the record type.
            _4thCascadingMenuItem.InputControlType = InputControlTypeEnum.TextBox
            ' This is the only required text box in the collection. Unlike TTL it has no Switch,
            ' so its value is the typed text alone.
            _4thCascadingMenuItem.IsRequired = True
            _4thCascadingMenuItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            _4thCascadingMenuItem.SyntaxPosition = 11
            .Item(7) = _4thCascadingMenuItem


            '_5th ******************************************************
            _4thCascadingMenuItem = Nothing
            ' Help takes the last slot, Item(8), and the highest position, 12.
            _4thCascadingMenuItem.Index = 8
            _4thCascadingMenuItem.DisplayName = "Help"
            _4thCascadingMenuItem.Switch = "/?"
            ' As in EnumZones, Help is the only entry built here with ExecuteOnDBLClick set, and
            ' the only one with no InputControlType.
            _4thCascadingMenuItem.ExecuteOnDBLClick = True
            _4thCascadingMenuItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            ' IsHelpItem is set on this last slot only. The other entries keep the reset default.
            _4thCascadingMenuItem.IsHelpItem = True
            _4thCascadingMenuItem.SyntaxPosition = 12
            .Item(8) = _4thCascadingMenuItem

        End With


    End Function
End Module
