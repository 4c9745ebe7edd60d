''' <summary>
''' Builds the switch list for the main-mode set rule command as one MyCommandItemCollection, with
''' one MyCommandItem for each switch, in the order the switches are written into the command text.
''' A single function fills a working item, stamps it with a running array index and a running
''' syntax position, and appends it to the collection's Item array, once per switch. It ends with a
''' help entry and the final Count. The first items identify the rule to change. A read-only "new"
''' checkbox then leads into the values the rule will be given, including three
''' certificate-authority groups whose sub-options point back to their parent switch through
''' DependencyPolicies. Combo lists come from three sources: arrays sized by hand, SetComboBoxData
''' calls indexed by IncrementComboIndex, and the shared yesNoCombO_ list.
''' </summary>
Module Advfirewall_MainMode_SetRule
    ''' <summary>
    ''' Takes no arguments and returns a newly built collection on each call. Every block that
    ''' builds a combo list calls IncrementComboIndex with ResetCounter:=True before it uses it.
    ''' That shared call sequence, not anything stored in this module, is the state the function
    ''' depends on between blocks.
    ''' </summary>
    Public Function InitializeAdvfirewallMainModeSetRuleData() As MyCommandItemCollection

        ' Working item for the block being built. Each block reassigns it from
        ' InitializeMyCommandItem before setting fields, so every switch starts from that
        ' function's starting values and not from the settings of the previous switch.
        Dim dataY As MyCommandItem = Nothing
        ' The result. Its fields are set straight after it is given Nothing, which works only
        ' while MyCommandItemCollection is a Structure, because Nothing on a Structure is a
        ' default instance whose fields can be assigned.
        Dim dataX As MyCommandItemCollection = Nothing

        ' These collection-level flags apply to the list as a whole, not to any single switch.
        ' They are set once here, and nothing later in the function changes them.
        dataX.ExtractDataOfSelectedItemOnly = False
        dataX.IsEndOfBranch = True
        ' Item indices start at 0, so -1 refers to no entry and the list opens with nothing
        ' selected.
        dataX.CurrentlySelectedItemIndex = -1
        dataY = New MyCommandItem

        ' Every block adds 1 before using this value. Starting at -1 therefore puts the first
        ' switch in slot 0, and at the end the last index plus one equals the number of stored
        ' items.
        Dim itemIndex As Integer = -1
        ' Also added to before each use, so the first switch gets syntax position 5. From then on
        ' each item's position is its index plus 5, for example index 10 gets position 15.
        ' Positions 4 and below are not used by this list.
        Dim syntaxPos As Integer = 4

        'Name
        'Switch: name=
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        ' Worked example for the first switch: itemIndex goes from -1 to 0 and syntaxPos from 4 to
        ' 5. The pair moves together in every block, so each block must keep exactly one increment
        ' of each, or every later index and position shifts.
        itemIndex = itemIndex + 1
        ' SyntaxPosition increases strictly with list order. Later switches therefore always get
        ' higher positions, even when two items share the same Switch text, as "name=" and
        ' "profile=" do here.
        syntaxPos = syntaxPos + 1
        With dataY
            ' Index and the array slot stored at the end of the block both come from itemIndex.
            ' They agree only while each block increments once and stores once.
            .Index = itemIndex
            .DisplayName = "Name"
            .Switch = "name="
            ' Free-text entry. What the user types follows the "name=" switch text, and
            ' ConcatenateTextValueToPrevText is set below for that join.
            .InputControlType = InputControlTypeEnum.TextBox
            ' This first Name and the New checkbox are the only items in the list marked required.
            ' The second Name, which supplies the new value, leaves IsRequired at its initial
            ' value.
            .IsRequired = True
            ' AutoQuote is set only on the text boxes for the two Name items, the key lifetime and
            ' the description. The PSK, CA and certificate text boxes leave it at the value from
            ' InitializeMyCommandItem.
            .AutoQuote = True
            ' Every switch item sets this flag except the New checkbox and the help entry, which
            ' take their switch text as it stands.
            .ConcatenateTextValueToPrevText = True
            ' Group 1 colour marks the general rule settings. From Authentication 1 through the
            ' last ECDSAP 384 health-cert item, the authentication switches use group 2, and the
            ' final Profile returns to group 1.
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' The value of syntaxPos at this point, 5 for this first switch, decides where this
            ' switch sits in the command relative to the others.
            .SyntaxPosition = syntaxPos
        End With
        ' ReDim Preserve resizes Item to upper bound itemIndex, which is itemIndex + 1 slots, and
        ' keeps the entries already stored. At index 0 this makes one slot. The array grows by one
        ' for each switch, ending at 51 slots.
        ReDim Preserve dataX.Item(itemIndex)
        ' Fills the slot that was just created. The slot number equals the Index set inside the
        ' With block.
        dataX.Item(itemIndex) = dataY

        'Profile
        'Switch: profile=any|domain|private|public
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        ' Second switch: index 1, syntax position 6. It shares the "profile=" text with the
        ' Profile items at index 10 and index 49, and only Index and SyntaxPosition tell the three
        ' apart.
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "Profile"
            .Switch = "profile="
            ' Unlike the SetComboBoxData blocks further down, this list is sized by hand: a ReDim
            ' for the slots and an explicit Count.
            .InputControlType = InputControlTypeEnum.ComboBox
            ' An upper bound of 3 gives slots 0 to 3. That is four entries, which must match the
            ' Count below and the four assignment lines. Adding an option means raising both
            ' numbers.
            ReDim .ComboBoxItems.Item(3)
            ' Count has to agree with the ReDim above. If it is set lower, the extra slots are
            ' still in the array but outside the count.
            .ComboBoxItems.Count = 4
            ' The call is made only for its reset effect, and its return value is discarded. Each
            ' block that indexes entries with IncrementComboIndex starts with this call, so a
            ' block never carries on from the previous block's sequence.
            IncrementComboIndex(DefaultValue:=True, ResetCounter:=True)
            ' Each of these lines calls IncrementComboIndex twice, once to index DisplayName and
            ' once to index Switch. A label and its switch value end up in the same entry only
            ' when both calls return the same index for that line. The False, True arguments
            ' passed here control that.
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Any (default)" : .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "any"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Domain" : .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "domain"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Private" : .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "private"
            ' Last of the four entries and the last slot allowed by the ReDim. A fifth line here
            ' would need a larger bound first.
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Public" : .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "public"
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'Type
        'Switch: type=static|dynamic
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        ' Third switch: index 2, syntax position 7. It is a two-entry list built in the same
        ' hand-sized way as Profile.
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "Type"
            .Switch = "type="
            .InputControlType = InputControlTypeEnum.ComboBox
            ' An upper bound of 1 gives two slots, for the two entries below.
            ReDim .ComboBoxItems.Item(1)
            .ComboBoxItems.Count = 2
            IncrementComboIndex(DefaultValue:=True, ResetCounter:=True)
            ' The entries appear in the order they are written. The "(default)" wording is only a
            ' label: nothing in this function preselects the second entry, even though it is
            ' listed after Dynamic.
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Dynamic" : .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "dynamic"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Static (default)" : .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "static"
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'This section is for when creating a new rule.
        'New
        dataY = InitializeMyCommandItem()
        ' Index 3, syntax position 8. Every switch after this one, up to the last Profile, is
        ' indented one level in the list view so that it appears beneath this marker.
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "New"
            ' Written with no "=" because the switch is a bare keyword that takes no value. This
            ' is also why the block leaves out ConcatenateTextValueToPrevText.
            .Switch = "new"
            .InputControlType = InputControlTypeEnum.CheckBox
            .IsRequired = True
            ' Read-only together with IsChecked and IsCheckedInListview below. The user sees the
            ' box already ticked and cannot clear it, so the "new" keyword stays in the command.
            .IsReadOnly = True
            ' The checked state is set twice, for the control and for the list view row. Both have
            ' to be true for the marker to appear on in both places.
            .IsChecked = True
            .IsCheckedInListview = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'Rest of the params are the same as in the advfirewall mainmode add rule.

        'Name
        'Switch: name=
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-add-rule
        dataY = InitializeMyCommandItem()
        ' Index 4, syntax position 9. It uses the same "name=" text as index 0, but here it
        ' carries the rule's new name. IsRequired is not set, so it can be left empty.
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "Name"
            .Switch = "name="
            ' Indentation 1 places the item under the New marker. The CA sub-options later use 2
            ' to sit one level deeper under their parent CA item.
            .ListviewDisplaynameIndentation = 1
            ' Text box with AutoQuote, like the first Name, so both name values are entered the
            ' same way.
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'MM security methods
        'Switch: mmsecmethods=<value(s)>
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        ' Index 5, syntax position 10. It is the largest hand-sized list in this function.
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "MM security methods"
            .Switch = "mmsecmethods="
            .ListviewDisplaynameIndentation = 1
            .InputControlType = InputControlTypeEnum.ComboBox
            ' An upper bound of 13 gives 14 slots, matching Count 14 and the fourteen entry lines
            ' below.
            ReDim .ComboBoxItems.Item(13)
            .ComboBoxItems.Count = 14
            IncrementComboIndex(DefaultValue:=True, ResetCounter:=True)
            ' Fourteen paired assignments follow, each storing one label and its lower-case switch
            ' value in the same entry. The label is what the user sees, and the switch value is
            ' what the command receives.
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "DHGroup1" : .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "dhgroup1"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "DHGroup2" : .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "dhgroup2"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "DHGroup14" : .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "dhgroup14"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "DHGroup24" : .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "dhgroup24"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "ECDHP256" : .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "ecdhp256"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "ECDHP384:3DES" : .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "ecdhp384:3des"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "DES" : .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "des"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "AES128" : .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "aes128"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "AES192" : .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "aes192"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "AES256-MD5" : .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "aes256-md5"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "SHA1" : .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "sha1"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "SHA256" : .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "sha256"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "SHA384" : .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "sha384"
            ' The fourteenth entry fills slot 13, the last slot the ReDim allows.
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Default" : .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "default"
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'MM forced H
        'Switch: mmforcedh=yes|no
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        ' Index 6, syntax position 11. It uses the SetComboBoxData style and does no ReDim and
        ' sets no Count in this block.
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "MM forced H"
            .Switch = "mmforcedh="
            .ListviewDisplaynameIndentation = 1
            .InputControlType = InputControlTypeEnum.ComboBox
            ' This reset must run before the first SetComboBoxData call, because each call takes
            ' its entry index from the next IncrementComboIndex result.
            IncrementComboIndex(DefaultValue:=True, ResetCounter:=True)
            ' Passes the list, label, switch value and index in a single call. The block itself
            ' sets no bound or Count, so those are left to SetComboBoxData.
            SetComboBoxData(.ComboBoxItems, "Yes", "yes", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "No", "no", IncrementComboIndex(False, False))
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'MM key lifetime
        'Switch: mmkeylifetime=<min>[,<sessions>]
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        ' Index 7, syntax position 12. The switch takes minutes optionally followed by a session
        ' count, and that value is typed as free text.
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "MM key lifetime"
            .Switch = "mmkeylifetime="
            .ListviewDisplaynameIndentation = 1
            ' A text box and not a combo list, because the value is numeric and built by the user.
            ' AutoQuote is also set on it.
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'Description
        'Switch: description=
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        ' Index 8, syntax position 13. Free text with AutoQuote, so descriptions that contain
        ' spaces can be entered.
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "Description"
            .Switch = "description="
            .ListviewDisplaynameIndentation = 1
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'Enable
        'Switch: enable=yes|no
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        ' Index 9, syntax position 14. It takes its yes/no choices from the shared list and does
        ' not build one.
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "Enable"
            .Switch = "enable="
            .ListviewDisplaynameIndentation = 1
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Assigns the module-level yesNoCombO_ list as a whole, so this block needs no ReDim,
            ' no Count and no IncrementComboIndex call. The health-cert items later reuse the same
            ' list.
            .ComboBoxItems = yesNoCombO_
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'Profile
        'Switch: profile=any|domain|private|public
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        ' Index 10, syntax position 15. It has the same four entries as the Profile at index 1,
        ' but is indented under New, so it is the profile to be set and not the one that selects
        ' the rule.
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "Profile"
            .Switch = "profile="
            .ListviewDisplaynameIndentation = 1
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Same sizing as the first Profile: an upper bound of 3 and four entries. The two
            ' lists are separate blocks, so changing one does not change the other.
            ReDim .ComboBoxItems.Item(3)
            .ComboBoxItems.Count = 4
            IncrementComboIndex(DefaultValue:=True, ResetCounter:=True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Any (default)" : .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "any"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Domain" : .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "domain"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Private" : .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "private"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Public" : .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "public"
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        '-------------------------
        'CONNECTION ENDPOINT RULE
        '-------------------------
        'End Point 1
        'Switch: endpoint1=any|defaultgateway|dhcp|dns|localsubnet|wins
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        ' Index 11, syntax position 16. This list uses literal slot numbers instead of
        ' IncrementComboIndex.
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "End Point 1"
            .Switch = "endpoint1="
            .ListviewDisplaynameIndentation = 1
            .InputControlType = InputControlTypeEnum.ComboBox
            ReDim .ComboBoxItems.Item(5) 'change this value according to the no of items
            .ComboBoxItems.Count = 6 'change this value according to the no of items
            ' Slots are numbered directly from 0 to 5. Each label and its switch value therefore
            ' always share a slot, and no reset call is needed.
            .ComboBoxItems.Item(0).DisplayName = "Any" : .ComboBoxItems.Item(0).Switch = "any"
            .ComboBoxItems.Item(1).DisplayName = "Default Gateway" : .ComboBoxItems.Item(1).Switch = "defaultgateway"
            .ComboBoxItems.Item(2).DisplayName = "DHCP" : .ComboBoxItems.Item(2).Switch = "dhcp"
            .ComboBoxItems.Item(3).DisplayName = "DNS" : .ComboBoxItems.Item(3).Switch = "dns"
            .ComboBoxItems.Item(4).DisplayName = "Local Subnet" : .ComboBoxItems.Item(4).Switch = "localsubnet"
            ' Slot 5 is the highest allowed by the ReDim above. That is six entries, in step with
            ' the Count of 6.
            .ComboBoxItems.Item(5).DisplayName = "WINS" : .ComboBoxItems.Item(5).Switch = "wins"
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'End Point 2
        'Switch: endpoint2=any|defaultgateway|dhcp|dns|localsubnet|wins
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        ' Index 12, syntax position 17. Its six entries are the same as End Point 1, but they are
        ' a separate copy, so editing one list leaves the other unchanged.
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "End Point 2"
            .Switch = "endpoint2="
            .ListviewDisplaynameIndentation = 1
            .InputControlType = InputControlTypeEnum.ComboBox
            ReDim .ComboBoxItems.Item(5) 'change this value according to the no of items
            .ComboBoxItems.Count = 6 'change this value according to the no of items
            .ComboBoxItems.Item(0).DisplayName = "Any" : .ComboBoxItems.Item(0).Switch = "any"
            .ComboBoxItems.Item(1).DisplayName = "Default Gateway" : .ComboBoxItems.Item(1).Switch = "defaultgateway"
            .ComboBoxItems.Item(2).DisplayName = "DHCP" : .ComboBoxItems.Item(2).Switch = "dhcp"
            .ComboBoxItems.Item(3).DisplayName = "DNS" : .ComboBoxItems.Item(3).Switch = "dns"
            .ComboBoxItems.Item(4).DisplayName = "Local Subnet" : .ComboBoxItems.Item(4).Switch = "localsubnet"
            .ComboBoxItems.Item(5).DisplayName = "WINS" : .ComboBoxItems.Item(5).Switch = "wins"
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        '----------------------
        'AUTHENTICATION REQUEST
        '----------------------
        'Authentication 1
        'Switch: auth1=any|computercert|computerkerb|computerntlm|computerpsk
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        ' Index 13, syntax position 18. It is the first item in the authentication section and the
        ' first to use the group 2 colour.
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "Authentication 1"
            .Switch = "auth1="
            .ListviewDisplaynameIndentation = 1
            .InputControlType = InputControlTypeEnum.ComboBox
            ' An upper bound of 6 gives seven slots, matching Count 7 and the seven entries from
            ' Anonymous to Computer PSK.
            ReDim .ComboBoxItems.Item(6)
            .ComboBoxItems.Count = 7
            IncrementComboIndex(DefaultValue:=True, ResetCounter:=True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Anonymous" : .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "anonymous"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Computer Cert" : .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "computercert"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Computer Kerberos" : .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "computerkerb"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Computer Cert ECDSAP 256" : .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "computercertecdsap256"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Computer Cert ECDSAP 384" : .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "computercertecdsap384"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Computer NTLM" : .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "computerntlm"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Computer PSK" : .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "computerpsk"
            .ConcatenateTextValueToPrevText = True
            ' Group 2 colour runs from here through the ECDSAP 384 health-cert item at index 48,
            ' which sets the authentication switches apart from the group 1 items on either side.
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'Authentication 1 PSK
        'Switch: auth1psk=<preshared key>
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        ' Index 14, syntax position 19. It takes the preshared key as plain typed text.
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "Authentication 1 PSK"
            .Switch = "auth1psk="
            .ListviewDisplaynameIndentation = 1
            ' This text box does not set AutoQuote. The key is inserted as typed, unlike the name
            ' and description boxes.
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        '----------------------------
        'AUTHENTICATION REQUEST - CA
        '----------------------------
        'Authentication 1 kerb proxy fully-qualified DNS name
        'Switch: auth1kerbproxyfqdn=<DNS name>
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        ' Index 15, syntax position 20. It takes a DNS name as free text without AutoQuote.
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "Authentication 1 kerb proxy fully-qualified DNS name"
            .Switch = "auth1kerbproxyfqdn="
            .ListviewDisplaynameIndentation = 1
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'Authentication 1 CA name
        'Switch: auth1ca=<name>
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        ' Index 16, syntax position 21. This is the parent of the next nine items, indices 17 to
        ' 25, each of which names "auth1ca=" in its DependencyPolicies.
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "Authentication 1 CA name"
            .Switch = "auth1ca="
            .ListviewDisplaynameIndentation = 1
            ' The CA name is free text. The nine certificate sub-options below refine it and sit
            ' one indentation level deeper.
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'certificate mapping
        'Switch: certmapping:yes|no
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        ' Index 17, syntax position 22. It is the first of the nine sub-options tied to
        ' Authentication 1 CA name.
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "certificate mapping"
            ' Sub-option switches end in a colon and not an equals sign. The same colon form is
            ' kept on all 27 CA sub-options in this list.
            .Switch = "certmapping:"
            ' The policy begins with the parent's switch text, "auth1ca=". This is how the item
            ' refers to index 16. If that parent's Switch is renamed, all nine of its sub-options
            ' need the same edit.
            .DependencyPolicies = "auth1ca=^1~2"
            ' Indentation 2 nests the item one level below its parent CA item, which uses 1.
            .ListviewDisplaynameIndentation = 2
            .InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(DefaultValue:=True, ResetCounter:=True)
            SetComboBoxData(.ComboBoxItems, "Yes", "yes", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "No", "no", IncrementComboIndex(False, False))
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'exclude CA name
        'Switch: excludecaname:yes|no
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        ' Index 18, syntax position 23. It is a yes/no choice built with SetComboBoxData, not
        ' taken from yesNoCombO_.
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "exclude CA name"
            .Switch = "excludecaname:"
            .DependencyPolicies = "auth1ca=^1~2"
            .ListviewDisplaynameIndentation = 2
            .InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(DefaultValue:=True, ResetCounter:=True)
            SetComboBoxData(.ComboBoxItems, "Yes", "yes", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "No", "no", IncrementComboIndex(False, False))
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'CA type
        'Switch: catype=root|intermediate
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        ' Index 19, syntax position 24. The Switch uses the colon form "catype:", like the other
        ' sub-options.
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "CA type"
            .Switch = "catype:"
            .DependencyPolicies = "auth1ca=^1~2"
            .ListviewDisplaynameIndentation = 2
            .InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(DefaultValue:=True, ResetCounter:=True)
            SetComboBoxData(.ComboBoxItems, "Root", "root", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "Intermediate", "intermediate", IncrementComboIndex(False, False))
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'certificate hash
        'Switch: certhash:<hash value>
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        ' Index 20, syntax position 25. The hash value is typed as free text.
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "certificate hash"
            .Switch = "certhash:"
            .DependencyPolicies = "auth1ca=^1~2"
            .ListviewDisplaynameIndentation = 2
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'follow renewal
        'Switch: followrenewal:yes|no
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        ' Index 21, syntax position 26. It is a two-entry yes/no list built locally.
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "follow renewal"
            .Switch = "followrenewal:"
            .DependencyPolicies = "auth1ca=^1~2"
            .ListviewDisplaynameIndentation = 2
            .InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(DefaultValue:=True, ResetCounter:=True)
            SetComboBoxData(.ComboBoxItems, "Yes", "yes", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "No", "no", IncrementComboIndex(False, False))
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'certificate EKU
        'Switch: certeku:<OID(s)>
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        ' Index 22, syntax position 27. It takes one or more object identifiers as free text.
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "certificate EKU"
            .Switch = "certeku:"
            .DependencyPolicies = "auth1ca=^1~2"
            .ListviewDisplaynameIndentation = 2
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'certificate name
        'Switch: certname:<name>
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        ' Index 23, syntax position 28. The certificate name is free text and is interpreted
        ' through the name type item that follows.
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "certificate name"
            .Switch = "certname:"
            .DependencyPolicies = "auth1ca=^1~2"
            .ListviewDisplaynameIndentation = 2
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'certificate name type
        'Switch: certnametype:SubjectAltDNS|SubjectAltEmail|SubjectCN|SubjectOU|SubjectO|SubjectDC
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        ' Index 24, syntax position 29. It has a six-entry list, with no ReDim or Count in this
        ' block.
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "certificate name type"
            .Switch = "certnametype:"
            .DependencyPolicies = "auth1ca=^1~2"
            .ListviewDisplaynameIndentation = 2
            .InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(DefaultValue:=True, ResetCounter:=True)
            ' Six SetComboBoxData calls follow in order, each taking the next IncrementComboIndex
            ' result as its entry index after the reset just above.
            SetComboBoxData(.ComboBoxItems, "SubjectAltDNS", "subjectaltdns", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "SubjectAltEmail", "subjectaltemail", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "SubjectCN", "subjectcn", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "SubjectOU", "subjectou", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "SubjectO", "subjecto", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "SubjectDC", "subjectdc", IncrementComboIndex(False, False))
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'certificate criteria type
        'Switch: certcriteriatype:selection|validation|both
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        ' Index 25, syntax position 30. It is the last child of Authentication 1 CA name.
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "certificate criteria type"
            .Switch = "certcriteriatype:"
            .DependencyPolicies = "auth1ca=^1~2"
            .ListviewDisplaynameIndentation = 2
            .InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(DefaultValue:=True, ResetCounter:=True)
            ' Three entries. The reset before them keeps this list from continuing the index
            ' sequence of the previous block.
            SetComboBoxData(.ComboBoxItems, "Selection", "selection", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "Validation", "validation", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "Both", "both", IncrementComboIndex(False, False))
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'Authentication 1 Health Cert
        'Switch: auth1healthcert=yes|no
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        ' Index 26, syntax position 31. It returns to indentation 1 because it is a direct rule
        ' switch and not a CA sub-option.
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "Authentication 1 Health Cert"
            .Switch = "auth1healthcert="
            .ListviewDisplaynameIndentation = 1
            .InputControlType = InputControlTypeEnum.ComboBox
            ' Same shared yes/no list as Enable, assigned whole.
            .ComboBoxItems = yesNoCombO_
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'Authentication 1 ECDSAP256 CA name
        'Switch: auth1ecdsap256ca=<name>
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        ' Index 27, syntax position 32. This is the parent of indices 28 to 36, which repeat the
        ' nine sub-switches of the first CA group.
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "Authentication 1 ECDSAP256 CA name"
            .Switch = "auth1ecdsap256ca="
            .ListviewDisplaynameIndentation = 1
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'certificate mapping
        'Switch: certmapping:yes|no
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "certificate mapping"
            .Switch = "certmapping:"
            ' Names "auth1ecdsap256ca=" and not "auth1ca=". So these nine items repeat the colon
            ' switches of the first group, but each is tied to index 27.
            .DependencyPolicies = "auth1ecdsap256ca=^1~2"
            .ListviewDisplaynameIndentation = 2
            .InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(DefaultValue:=True, ResetCounter:=True)
            SetComboBoxData(.ComboBoxItems, "Yes", "yes", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "No", "no", IncrementComboIndex(False, False))
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'exclude CA name
        'Switch: excludecaname:yes|no
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "exclude CA name"
            .Switch = "excludecaname:"
            .DependencyPolicies = "auth1ecdsap256ca=^1~2"
            .ListviewDisplaynameIndentation = 2
            .InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(DefaultValue:=True, ResetCounter:=True)
            SetComboBoxData(.ComboBoxItems, "Yes", "yes", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "No", "no", IncrementComboIndex(False, False))
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'CA type
        'Switch: catype=root|intermediate
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "CA type"
            .Switch = "catype:"
            .DependencyPolicies = "auth1ecdsap256ca=^1~2"
            .ListviewDisplaynameIndentation = 2
            .InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(DefaultValue:=True, ResetCounter:=True)
            SetComboBoxData(.ComboBoxItems, "Root", "root", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "Intermediate", "intermediate", IncrementComboIndex(False, False))
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'certificate hash
        'Switch: certhash:<hash value>
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "certificate hash"
            .Switch = "certhash:"
            .DependencyPolicies = "auth1ecdsap256ca=^1~2"
            .ListviewDisplaynameIndentation = 2
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'follow renewal
        'Switch: followrenewal:yes|no
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "follow renewal"
            .Switch = "followrenewal:"
            .DependencyPolicies = "auth1ecdsap256ca=^1~2"
            .ListviewDisplaynameIndentation = 2
            .InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(DefaultValue:=True, ResetCounter:=True)
            SetComboBoxData(.ComboBoxItems, "Yes", "yes", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "No", "no", IncrementComboIndex(False, False))
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'certificate EKU
        'Switch: certeku:<OID(s)>
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "certificate EKU"
            .Switch = "certeku:"
            .DependencyPolicies = "auth1ecdsap256ca=^1~2"
            .ListviewDisplaynameIndentation = 2
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'certificate name
        'Switch: certname:<name>
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "certificate name"
            .Switch = "certname:"
            .DependencyPolicies = "auth1ecdsap256ca=^1~2"
            .ListviewDisplaynameIndentation = 2
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'certificate name type
        'Switch: certnametype:SubjectAltDNS|SubjectAltEmail|SubjectCN|SubjectOU|SubjectO|SubjectDC
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "certificate name type"
            .Switch = "certnametype:"
            .DependencyPolicies = "auth1ecdsap256ca=^1~2"
            .ListviewDisplaynameIndentation = 2
            .InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(DefaultValue:=True, ResetCounter:=True)
            SetComboBoxData(.ComboBoxItems, "SubjectAltDNS", "subjectaltdns", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "SubjectAltEmail", "subjectaltemail", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "SubjectCN", "subjectcn", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "SubjectOU", "subjectou", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "SubjectO", "subjecto", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "SubjectDC", "subjectdc", IncrementComboIndex(False, False))
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'certificate criteria type
        'Switch: certcriteriatype:selection|validation|both
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "certificate criteria type"
            .Switch = "certcriteriatype:"
            .DependencyPolicies = "auth1ecdsap256ca=^1~2"
            .ListviewDisplaynameIndentation = 2
            .InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(DefaultValue:=True, ResetCounter:=True)
            SetComboBoxData(.ComboBoxItems, "Selection", "selection", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "Validation", "validation", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "Both", "both", IncrementComboIndex(False, False))
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'Authentication 1 ECDSAP 256 Health Cert
        'Switch: auth1ecdsap256healthcert=yes|no
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        ' Index 37, syntax position 42. This is the health-cert switch for the ECDSAP 256 group,
        ' at indentation 1.
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "Authentication 1 ECDSAP 256 Health Cert"
            .Switch = "auth1ecdsap256healthcert="
            .ListviewDisplaynameIndentation = 1
            .InputControlType = InputControlTypeEnum.ComboBox
            .ComboBoxItems = yesNoCombO_
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'Authentication 1 ECDSAP 384 CA name
        'Switch: auth1ecdsap384ca=<name>
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        ' Index 38, syntax position 43. This is the parent of the third CA group, indices 39 to
        ' 47.
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "Authentication 1 ECDSAP 384 CA name"
            .Switch = "auth1ecdsap384ca="
            .ListviewDisplaynameIndentation = 1
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'certificate mapping
        'Switch: certmapping:yes|no
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "certificate mapping"
            .Switch = "certmapping:"
            ' Ties this item and the eight after it to the switch of index 38. The third group's
            ' nine sub-options therefore share switch text with the first two groups, and only
            ' their dependency names the parent.
            .DependencyPolicies = "auth1ecdsap384ca=^1~2"
            .ListviewDisplaynameIndentation = 2
            .InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(DefaultValue:=True, ResetCounter:=True)
            SetComboBoxData(.ComboBoxItems, "Yes", "yes", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "No", "no", IncrementComboIndex(False, False))
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'exclude CA name
        'Switch: excludecaname:yes|no
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "exclude CA name"
            .Switch = "excludecaname:"
            .DependencyPolicies = "auth1ecdsap384ca=^1~2"
            .ListviewDisplaynameIndentation = 2
            .InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(DefaultValue:=True, ResetCounter:=True)
            SetComboBoxData(.ComboBoxItems, "Yes", "yes", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "No", "no", IncrementComboIndex(False, False))
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'CA type
        'Switch: catype=root|intermediate
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "CA type"
            .Switch = "catype:"
            .DependencyPolicies = "auth1ecdsap384ca=^1~2"
            .ListviewDisplaynameIndentation = 2
            .InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(DefaultValue:=True, ResetCounter:=True)
            SetComboBoxData(.ComboBoxItems, "Root", "root", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "Intermediate", "intermediate", IncrementComboIndex(False, False))
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'certificate hash
        'Switch: certhash:<hash value>
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "certificate hash"
            .Switch = "certhash:"
            .DependencyPolicies = "auth1ecdsap384ca=^1~2"
            .ListviewDisplaynameIndentation = 2
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'follow renewal
        'Switch: followrenewal:yes|no
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "follow renewal"
            .Switch = "followrenewal:"
            .DependencyPolicies = "auth1ecdsap384ca=^1~2"
            .ListviewDisplaynameIndentation = 2
            .InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(DefaultValue:=True, ResetCounter:=True)
            SetComboBoxData(.ComboBoxItems, "Yes", "yes", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "No", "no", IncrementComboIndex(False, False))
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'certificate EKU
        'Switch: certeku:<OID(s)>
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "certificate EKU"
            .Switch = "certeku:"
            .DependencyPolicies = "auth1ecdsap384ca=^1~2"
            .ListviewDisplaynameIndentation = 2
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'certificate name
        'Switch: certname:<name>
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "certificate name"
            .Switch = "certname:"
            .DependencyPolicies = "auth1ecdsap384ca=^1~2"
            .ListviewDisplaynameIndentation = 2
            .InputControlType = InputControlTypeEnum.TextBox
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'certificate name type
        'Switch: certnametype:SubjectAltDNS|SubjectAltEmail|SubjectCN|SubjectOU|SubjectO|SubjectDC
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "certificate name type"
            .Switch = "certnametype:"
            .DependencyPolicies = "auth1ecdsap384ca=^1~2"
            .ListviewDisplaynameIndentation = 2
            .InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(DefaultValue:=True, ResetCounter:=True)
            SetComboBoxData(.ComboBoxItems, "SubjectAltDNS", "subjectaltdns", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "SubjectAltEmail", "subjectaltemail", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "SubjectCN", "subjectcn", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "SubjectOU", "subjectou", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "SubjectO", "subjecto", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "SubjectDC", "subjectdc", IncrementComboIndex(False, False))
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'certificate criteria type
        'Switch: certcriteriatype:selection|validation|both
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "certificate criteria type"
            .Switch = "certcriteriatype:"
            .DependencyPolicies = "auth1ecdsap384ca=^1~2"
            .ListviewDisplaynameIndentation = 2
            .InputControlType = InputControlTypeEnum.ComboBox
            IncrementComboIndex(DefaultValue:=True, ResetCounter:=True)
            SetComboBoxData(.ComboBoxItems, "Selection", "selection", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "Validation", "validation", IncrementComboIndex(False, False))
            SetComboBoxData(.ComboBoxItems, "Both", "both", IncrementComboIndex(False, False))
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'Authentication 1 ECDSAP 384 Health Cert
        'Switch: auth1ecdsap384healthcert=yes|no
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        ' Index 48, syntax position 53. This is the last group 2 item.
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "Authentication 1 ECDSAP 384 Health Cert"
            .Switch = "auth1ecdsap384healthcert="
            .ListviewDisplaynameIndentation = 1
            .InputControlType = InputControlTypeEnum.ComboBox
            .ComboBoxItems = yesNoCombO_
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'Profile
        'Switch: profile=current
        'url: https://docs.microsoft.com/en-us/windows-server/administration/windows-commands/netsh-advfirewall-mainmode-set-rule
        dataY = InitializeMyCommandItem()
        ' Index 49, syntax position 54. It is the third item using "profile=", and the only one
        ' whose list includes Current.
        itemIndex = itemIndex + 1
        syntaxPos = syntaxPos + 1
        With dataY
            .Index = itemIndex
            .DisplayName = "Profile"
            .Switch = "profile="
            ' Sets no indentation, so this item sits at the top level like the first three
            ' switches and not under New.
            .InputControlType = InputControlTypeEnum.ComboBox
            ' An upper bound of 4 gives five slots for the five entries, matching the Count of 5.
            ReDim .ComboBoxItems.Item(4)
            .ComboBoxItems.Count = 5
            IncrementComboIndex(DefaultValue:=True, ResetCounter:=True)
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Any (default)" : .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "any"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Domain" : .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "domain"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Private" : .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "private"
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Public" : .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "public"
            ' The fifth entry fills slot 4, the last slot, so the five lines exactly fill the
            ' array.
            .ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Current" : .ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "current"
            .ConcatenateTextValueToPrevText = True
            ' Back to the group 1 colour, like the other top-level items.
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPos
        End With
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataY

        'HELP
        Dim dataHelpY As MyCommandItem = Nothing
        ' The help item is built from Nothing and not from InitializeMyCommandItem, so any field
        ' not set below keeps its type default. Its index here becomes 50.
        itemIndex = itemIndex + 1
        ' Becomes 55, so help has the highest syntax position in the list.
        syntaxPos = syntaxPos + 1
        With dataHelpY
            .Index = itemIndex
            .DisplayName = "Help"
            ' "/?" is written as a bare switch, and ConcatenateTextValueToPrevText is not set, so
            ' no typed value is joined to it.
            .Switch = "/?"
            ' A double-click runs the help entry, and IsHelpItem below marks it for its own
            ' handling, unlike the switch items.
            .ExecuteOnDBLClick = True
            ' Uses its own background colour, separate from the two item groups.
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = syntaxPos
        End With
        ' The final resize brings the array to 51 slots: fifty switches plus help.
        ReDim Preserve dataX.Item(itemIndex)
        dataX.Item(itemIndex) = dataHelpY

        'set item count
        dataX.Count = itemIndex + 1

        ' Count was set just above to itemIndex + 1, which is 51 and matches the array's slots.
        ' Because Count is derived from itemIndex, adding or removing a block needs no manual
        ' change to it.
        Return dataX

    End Function
End Module
