''' <summary>
''' Builds and returns the list of input items for one command screen: one item per option switch,
''' then a help item at the end. Each item has a display name, the switch text it stands for, an
''' input control type (combo box, text box, or both) and, for combo boxes, a list of choices that
''' pair a label with the value text. Items are numbered in one pass: N gives each item its 0-based
''' Index and array slot, and SyntaxPosition rises in step with it from 6, so every item's position
''' is its index plus six. The first item comes from a shared interface-name initializer and is
''' adjusted here. The others start from InitializeMyCommandItem and are filled field by field.
''' Count is set once, after the help item, so the collection's Count is valid only when the
''' function returns.
''' </summary>
Module Netsh_Interface_IP_Set_Interface

    ''' <summary>
    ''' Every item block keeps the same order: get a fresh obj, raise N and SyntaxPosition together,
    ''' fill the fields, grow the array with ReDim Preserve to N+1 slots, then store obj at slot N.
    ''' Without the N increment a block would overwrite the previous item. Without the ReDim the
    ''' store would index past the end of the array.
    ''' </summary>
    Public Function InitializeNetshInterfaceIPSetInterfaceData() As MyCommandItemCollection
        Dim obj As MyCommandItem
        Dim MyCollection As New MyCommandItemCollection
        Dim N As Integer, SyntaxPosition As Integer

        obj = New MyCommandItem
        ' N starts at -1 and SyntaxPosition at 5, so the increments before the first item give it
        ' Index 0 and position 6. Each later block adds one to both.
        N = -1
        SyntaxPosition = 5

        ' The collection flags are set before any item is added. The flag that would limit
        ' extraction to the selected item is off, the collection is marked as the end of its
        ' branch, and CurrentlySelectedItemIndex is -1, outside the 0-based item range, so no item
        ' starts out selected.
        MyCollection.ExtractDataOfSelectedItemOnly = False
        MyCollection.IsEndOfBranch = True
        MyCollection.CurrentlySelectedItemIndex = -1

        N += 1
        SyntaxPosition += 1

        ' ReDim Preserve enlarges the Item array to N+1 slots and keeps the items already stored.
        ' Here N is 0, so the array gets its first slot. Each later block repeats this
        ' grow-then-assign step, so the array length always equals the number of items added so
        ' far.
        ReDim Preserve MyCollection.Item(N)
        ' The interface-name item comes from a shared initializer. Its Index, SyntaxPosition and
        ' Switch are overwritten right after, so it sits in this list as item 0 at position 6 with
        ' the switch text "interface=".
        MyCollection.Item(N) = InitializeNesthInterfaceNameSharedSwitchData()
        MyCollection.Item(N).Index = N
        MyCollection.Item(N).SyntaxPosition = SyntaxPosition
        MyCollection.Item(N).Switch = "interface="
        '/* End InterfaceName Field */
        obj = InitializeMyCommandItem()
        N += 1
        SyntaxPosition += 1
        obj.DisplayName = "Forwarding"
        obj.Switch = "forwarding="
        obj.Index = N
        obj.InputControlType = Declarations.InputControlTypeEnum.ComboBox
        ' The choice array is sized to exactly two slots (upper bound 1), and Count is set to
        ' match. Adding a choice means raising both the bound and Count, or the extra writes fall
        ' outside the array.
        obj.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
        obj.ComboBoxItems.Count = 2
        ' Every combo block with a pre-sized array follows the same sequence: one
        ' IncrementComboIndex(True, True) call before the choices, then one (False, True) call for
        ' each DisplayName and each Switch, label first and then value. Keep any new choice in
        ' that label-then-value order so it follows the pattern the other blocks use.
        IncrementComboIndex(True, True)
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
        ' Every option item built here sets ConcatenateTextValueToPrevText to True. The Switch
        ' texts end in "=", while the choice switches hold bare words such as "enabled".
        obj.ConcatenateTextValueToPrevText = True
        obj.SyntaxPosition = SyntaxPosition
        ' All option items share globalItemGroup_1_BackgroundColoR_. Only the help item at the end
        ' uses a different color.
        obj.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ReDim Preserve MyCollection.Item(N)
        MyCollection.Item(N) = obj
        '/* End Forwarding Field */
        obj = InitializeMyCommandItem()
        N += 1
        SyntaxPosition += 1
        obj.DisplayName = "Router Advertisments"
        obj.Switch = "advertise="
        obj.Index = N
        obj.InputControlType = Declarations.InputControlTypeEnum.ComboBox
        obj.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
        obj.ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
        obj.ConcatenateTextValueToPrevText = True
        obj.SyntaxPosition = SyntaxPosition
        obj.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ReDim Preserve MyCollection.Item(N)
        MyCollection.Item(N) = obj
        ' MTU is a plain text box (Index 3, position 9). Text-box items create no ComboBoxItems
        ' array, so nothing in this function limits the typed value. Site ID below follows the
        ' same pattern at Index 4, position 10.
        obj = InitializeMyCommandItem()
        N += 1
        SyntaxPosition += 1
        obj.DisplayName = "MTU"
        obj.Switch = "mtu="
        obj.Index = N
        obj.InputControlType = Declarations.InputControlTypeEnum.TextBox
        obj.ConcatenateTextValueToPrevText = True
        obj.SyntaxPosition = SyntaxPosition
        obj.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ReDim Preserve MyCollection.Item(N)
        MyCollection.Item(N) = obj
        obj = InitializeMyCommandItem()
        N += 1
        SyntaxPosition += 1
        obj.DisplayName = "Site ID"
        obj.Switch = "siteid="
        obj.Index = N
        obj.InputControlType = Declarations.InputControlTypeEnum.TextBox
        obj.ConcatenateTextValueToPrevText = True
        obj.SyntaxPosition = SyntaxPosition
        obj.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ReDim Preserve MyCollection.Item(N)
        MyCollection.Item(N) = obj
        obj = InitializeMyCommandItem()
        N += 1
        SyntaxPosition += 1
        obj.DisplayName = "Metric"
        obj.Switch = "metric="
        obj.Index = N
        ' Metric is the only TextAndComboBox item (Index 5, position 11). Its choice array has one
        ' slot (upper bound 0, Count 1) holding the "automatic" choice next to the free text
        ' entry.
        obj.InputControlType = Declarations.InputControlTypeEnum.TextAndComboBox
        obj.ComboBoxItems.Item = New MyComboBoxItemStruct(0) {}
        obj.ComboBoxItems.Count = 1
        IncrementComboIndex(True, True)
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Automatic"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "automatic"
        obj.ConcatenateTextValueToPrevText = True
        obj.SyntaxPosition = SyntaxPosition
        obj.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ReDim Preserve MyCollection.Item(N)
        MyCollection.Item(N) = obj
        ' Firewall (Index 6) is another two-choice combo. Site prefix length (Index 7) is a text
        ' box, and Neighbor Un-reachability Detection (Index 8) returns to the Enabled/Disabled
        ' layout.
        obj = InitializeMyCommandItem()
        N += 1
        SyntaxPosition += 1
        obj.DisplayName = "Firewall"
        obj.Switch = "firewall="
        obj.Index = N
        obj.InputControlType = Declarations.InputControlTypeEnum.ComboBox
        obj.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
        obj.ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
        obj.ConcatenateTextValueToPrevText = True
        obj.SyntaxPosition = SyntaxPosition
        obj.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ReDim Preserve MyCollection.Item(N)
        MyCollection.Item(N) = obj
        obj = InitializeMyCommandItem()
        N += 1
        SyntaxPosition += 1
        obj.DisplayName = "Site Prefix Length"
        obj.Switch = "siteprefixlength="
        obj.Index = N
        obj.InputControlType = Declarations.InputControlTypeEnum.TextBox
        obj.ConcatenateTextValueToPrevText = True
        obj.SyntaxPosition = SyntaxPosition
        obj.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ReDim Preserve MyCollection.Item(N)
        MyCollection.Item(N) = obj
        obj = InitializeMyCommandItem()
        N += 1
        SyntaxPosition += 1
        obj.DisplayName = "Neighbor Un-reachability Detection"
        obj.Switch = "nud="
        obj.Index = N
        obj.InputControlType = Declarations.InputControlTypeEnum.ComboBox
        obj.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
        obj.ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
        obj.ConcatenateTextValueToPrevText = True
        obj.SyntaxPosition = SyntaxPosition
        obj.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ReDim Preserve MyCollection.Item(N)
        MyCollection.Item(N) = obj
        ' Base reachable time, re-transmit time and duplicate address detection transmits are
        ' three text items in a row, at Index 9 to 11 and positions 15 to 17.
        obj = InitializeMyCommandItem()
        N += 1
        SyntaxPosition += 1
        obj.DisplayName = "Base Reachable Time"
        obj.Switch = "basereachabletime="
        obj.Index = N
        obj.InputControlType = Declarations.InputControlTypeEnum.TextBox
        obj.ConcatenateTextValueToPrevText = True
        obj.SyntaxPosition = SyntaxPosition
        obj.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ReDim Preserve MyCollection.Item(N)
        MyCollection.Item(N) = obj
        obj = InitializeMyCommandItem()
        N += 1
        SyntaxPosition += 1
        obj.DisplayName = "Re-Transmit Time"
        obj.Switch = "retransmittime="
        obj.Index = N
        obj.InputControlType = Declarations.InputControlTypeEnum.TextBox
        obj.ConcatenateTextValueToPrevText = True
        obj.SyntaxPosition = SyntaxPosition
        obj.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ReDim Preserve MyCollection.Item(N)
        MyCollection.Item(N) = obj
        obj = InitializeMyCommandItem()
        N += 1
        SyntaxPosition += 1
        obj.DisplayName = "Duplicate Address Detection Transmits"
        obj.Switch = "dadtransmits="
        obj.Index = N
        obj.InputControlType = Declarations.InputControlTypeEnum.TextBox
        obj.ConcatenateTextValueToPrevText = True
        obj.SyntaxPosition = SyntaxPosition
        obj.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ReDim Preserve MyCollection.Item(N)
        MyCollection.Item(N) = obj
        obj = InitializeMyCommandItem()
        N += 1
        SyntaxPosition += 1
        obj.DisplayName = "Router Discovery"
        obj.Switch = "routerdiscovery="
        obj.Index = N
        obj.InputControlType = Declarations.InputControlTypeEnum.ComboBox
        ' Router discovery is the only combo here with three choices, so the array upper bound is
        ' 2 and Count is 3. The extra "dhcp" pair uses two more index calls in the same
        ' label-then-value pattern. It is Index 12, position 18.
        obj.ComboBoxItems.Item = New MyComboBoxItemStruct(2) {}
        obj.ComboBoxItems.Count = 3
        IncrementComboIndex(True, True)
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "DHCP"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "dhcp"
        obj.ConcatenateTextValueToPrevText = True
        obj.SyntaxPosition = SyntaxPosition
        obj.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ReDim Preserve MyCollection.Item(N)
        MyCollection.Item(N) = obj
        ' Managed address, other stateful, weak host send, weak host receive and ignore default
        ' routes are five two-choice combos in a row, at Index 13 to 17 and positions 19 to 23.
        obj = InitializeMyCommandItem()
        N += 1
        SyntaxPosition += 1
        obj.DisplayName = "Managed Address"
        obj.Switch = "managedaddress="
        obj.Index = N
        obj.InputControlType = Declarations.InputControlTypeEnum.ComboBox
        obj.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
        obj.ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
        obj.ConcatenateTextValueToPrevText = True
        obj.SyntaxPosition = SyntaxPosition
        obj.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ReDim Preserve MyCollection.Item(N)
        MyCollection.Item(N) = obj
        obj = InitializeMyCommandItem()
        N += 1
        SyntaxPosition += 1
        obj.DisplayName = "Other Stateful"
        obj.Switch = "otherstateful="
        obj.Index = N
        obj.InputControlType = Declarations.InputControlTypeEnum.ComboBox
        obj.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
        obj.ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
        obj.ConcatenateTextValueToPrevText = True
        obj.SyntaxPosition = SyntaxPosition
        obj.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ReDim Preserve MyCollection.Item(N)
        MyCollection.Item(N) = obj
        obj = InitializeMyCommandItem()
        N += 1
        SyntaxPosition += 1
        obj.DisplayName = "Weak Host Send"
        obj.Switch = "weakhostsend="
        obj.Index = N
        obj.InputControlType = Declarations.InputControlTypeEnum.ComboBox
        obj.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
        obj.ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
        obj.ConcatenateTextValueToPrevText = True
        obj.SyntaxPosition = SyntaxPosition
        obj.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ReDim Preserve MyCollection.Item(N)
        MyCollection.Item(N) = obj
        obj = InitializeMyCommandItem()
        N += 1
        SyntaxPosition += 1
        obj.DisplayName = "Weak Host Receive"
        obj.Switch = "weakhostreceive="
        obj.Index = N
        obj.InputControlType = Declarations.InputControlTypeEnum.ComboBox
        obj.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
        obj.ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
        obj.ConcatenateTextValueToPrevText = True
        obj.SyntaxPosition = SyntaxPosition
        obj.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ReDim Preserve MyCollection.Item(N)
        MyCollection.Item(N) = obj
        obj = InitializeMyCommandItem()
        N += 1
        SyntaxPosition += 1
        obj.DisplayName = "Ignore Default Routes"
        obj.Switch = "ignoredefaultroutes="
        obj.Index = N
        obj.InputControlType = Declarations.InputControlTypeEnum.ComboBox
        obj.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
        obj.ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
        obj.ConcatenateTextValueToPrevText = True
        obj.SyntaxPosition = SyntaxPosition
        obj.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ReDim Preserve MyCollection.Item(N)
        MyCollection.Item(N) = obj
        ' Advertised router life time is a text item at Index 18, position 24. Advertise default
        ' route follows as a two-choice combo at Index 19.
        obj = InitializeMyCommandItem()
        N += 1
        SyntaxPosition += 1
        obj.DisplayName = "advertised router life time"
        obj.Switch = "advertisedrouterlifetime="
        obj.Index = N
        obj.InputControlType = Declarations.InputControlTypeEnum.TextBox
        obj.ConcatenateTextValueToPrevText = True
        obj.SyntaxPosition = SyntaxPosition
        obj.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ReDim Preserve MyCollection.Item(N)
        MyCollection.Item(N) = obj
        obj = InitializeMyCommandItem()
        N += 1
        SyntaxPosition += 1
        obj.DisplayName = "advertise default route"
        obj.Switch = "advertisedefaultroute="
        obj.Index = N
        obj.InputControlType = Declarations.InputControlTypeEnum.ComboBox
        obj.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
        obj.ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
        obj.ConcatenateTextValueToPrevText = True
        obj.SyntaxPosition = SyntaxPosition
        obj.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ReDim Preserve MyCollection.Item(N)
        MyCollection.Item(N) = obj
        ' Current hop limit is the last text item, at Index 20, position 26.
        obj = InitializeMyCommandItem()
        N += 1
        SyntaxPosition += 1
        obj.DisplayName = "current hop limit"
        obj.Switch = "currenthoplimit="
        obj.Index = N
        obj.InputControlType = Declarations.InputControlTypeEnum.TextBox
        obj.ConcatenateTextValueToPrevText = True
        obj.SyntaxPosition = SyntaxPosition
        obj.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ReDim Preserve MyCollection.Item(N)
        MyCollection.Item(N) = obj
        obj = InitializeMyCommandItem()
        N += 1
        SyntaxPosition += 1
        ' Here Index is set before DisplayName. The order of these assignments inside a block does
        ' not matter, because obj is stored only after all of them. The labels describe the
        ' effect, and the switch values are "active" and "persistent". Store is Index 21, position
        ' 27.
        obj.Index = N
        obj.DisplayName = "Store"
        obj.Switch = "store="
        obj.InputControlType = Declarations.InputControlTypeEnum.ComboBox
        obj.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
        obj.ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Address will disappear on next boot"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "active"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Address will be persistent "
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "persistent"
        obj.ConcatenateTextValueToPrevText = True
        obj.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        obj.SyntaxPosition = SyntaxPosition
        ReDim Preserve MyCollection.Item(N)
        MyCollection.Item(N) = obj
        ' The two pattern items at Index 22 and 23 (positions 28 and 29) use the same two-slot
        ' Enabled/Disabled layout as the earlier combos.
        obj = InitializeMyCommandItem()
        N += 1
        SyntaxPosition += 1
        obj.DisplayName = "force ARP NDWOL pattern"
        obj.Switch = "forcearpndwolpattern="
        obj.Index = N
        obj.InputControlType = Declarations.InputControlTypeEnum.ComboBox
        obj.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
        obj.ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
        obj.ConcatenateTextValueToPrevText = True
        obj.SyntaxPosition = SyntaxPosition
        obj.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ReDim Preserve MyCollection.Item(N)
        MyCollection.Item(N) = obj
        obj = InitializeMyCommandItem()
        N += 1
        SyntaxPosition += 1
        obj.DisplayName = "enable directed MACWOL pattern"
        obj.Switch = "enabledirectedmacwolpattern="
        obj.Index = N
        obj.InputControlType = Declarations.InputControlTypeEnum.ComboBox
        obj.ComboBoxItems.Item = New MyComboBoxItemStruct(1) {}
        obj.ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Enabled"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "enabled"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Disabled"
        obj.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "disabled"
        obj.ConcatenateTextValueToPrevText = True
        obj.SyntaxPosition = SyntaxPosition
        obj.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ReDim Preserve MyCollection.Item(N)
        MyCollection.Item(N) = obj
        ' ECN capability is the last option item, at Index 24 and position 30.
        obj = InitializeMyCommandItem()
        N += 1
        SyntaxPosition += 1
        obj.Index = N
        obj.DisplayName = "ECN capability"
        obj.Switch = "ecncapability="
        obj.InputControlType = Declarations.InputControlTypeEnum.ComboBox
        ' AutoQuote is set only on this item.
        obj.AutoQuote = True
        ' Unlike the other combos, this block creates no choice array and sets no Count. Each of
        ' the four choices goes through SetComboBoxData with ComboBoxItems, a label, a value and
        ' an index from IncrementComboIndex(False, False). That makes one index call per choice
        ' rather than one per field.
        IncrementComboIndex(True, True)
        SetComboBoxData(obj.ComboBoxItems, "Disabled", "ecndisabled", IncrementComboIndex(False, False))
        SetComboBoxData(obj.ComboBoxItems, "ECT1", "ect1", IncrementComboIndex(False, False))
        SetComboBoxData(obj.ComboBoxItems, "ECT0", "ect0", IncrementComboIndex(False, False))
        SetComboBoxData(obj.ComboBoxItems, "Application", "application", IncrementComboIndex(False, False))
        obj.ConcatenateTextValueToPrevText = True
        obj.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        obj.SyntaxPosition = SyntaxPosition
        ReDim Preserve MyCollection.Item(N)
        MyCollection.Item(N) = obj
        ' The help item is declared as T and filled directly rather than through
        ' InitializeMyCommandItem, so any field not set here keeps T's initial value. It sets no
        ' InputControlType and no ConcatenateTextValueToPrevText, unlike the option items.
        Dim T As MyCommandItem
        N += 1
        SyntaxPosition += 1
        ' With 25 items before it (0 to 24), the help item gets Index 25 and SyntaxPosition 31,
        ' the final slot.
        T.Index = N
        T.DisplayName = "Help"
        T.Switch = "/?"
        ' ExecuteOnDBLClick and IsHelpItem are set only on this item, and it alone uses
        ' globalHelpItemBackgroundColoR_. Its switch is "/?" with no trailing "=".
        T.ExecuteOnDBLClick = True
        T.PermanentBgColor = globalHelpItemBackgroundColoR_
        T.IsHelpItem = True
        T.SyntaxPosition = SyntaxPosition
        ReDim Preserve MyCollection.Item(N)
        MyCollection.Item(N) = T
        ' Count is N + 1 because N holds the last 0-based index: 25 + 1 gives 26 items. It is set
        ' only here, so any item added after this line would not be counted unless this assignment
        ' moves below it.
        MyCollection.Count = N + 1
        Return MyCollection
    End Function

End Module
