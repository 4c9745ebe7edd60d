''' <summary>
''' Builds the items for "netsh interface ip set address": the shared interface item, a DHCP/static
''' source combo, address, mask, gateway and gateway-metric fields, type, subinterface, store and
''' help. Each block raises the same two counters, appends its item with ReDim Preserve and stores
''' it at the new index, so the block order fixes both Index and SyntaxPosition. The address,
''' gateway, mask and metric items carry DependencyPolicies strings. Each string starts with the
''' switch, and for two of them also the value, of another item built earlier. Count is set from the
''' final index before the collection is returned.
''' </summary>
Module Netsh_Interface_IP_Set_Address
    ''' <summary>
    ''' Each call builds a new collection in which help is the tenth and last item.
    ''' </summary>
    Public Function InitializeNetshInterfaceIPSetAddressData() As MyCommandItemCollection
        Dim tempCommandObj As MyCommandItemCollection

        ''========Executable Command Structure====================
        'netsh interface ip set address [name=]<string> [source=]dhcp [[addr=] <IPv4 address> [[mask=] <IPv4 address>]] [[gateway=] <IPv4 address> [gwmetric=]<integer1>]] [type=]<string2> [[subinterface=]<string3>] [store]=<string4>]
        'netsh interface ip set address [name=]<string> [source=]static [[addr=]<IPv4 address> [[mask=]<IPv4 address>]] [[gateway=]<IPv4 address>|none [gwmetric=]<integer1>]] [type=]<string2> [[subinterface=]<string3>>] [store=]<string4>

        ''========Parameters Description===========================
        ' [name=]<String>
        'Specifies the name of the interface.
        'source=dhcp
        'Specifies that the IP address for this interface is obtained through the Dynamic Host Configuration Protocol (DHCP).
        'source=static
        'Specifies that the IP address for this interface is static.
        'addr=<IPv4 address>
        'Specifies the IP address.
        'mask=<IPv4 address>
        'Specifies the subnet mask.
        'gateway=<IPv4 address>|none
        'Specifies the IP address of the gateway or none to indicate that no gateway is to be specified.
        'gwmetric=<Integer>
        'Specifies gateway metrics.
        tempCommandObj.ExtractDataOfSelectedItemOnly = False
        tempCommandObj.IsEndOfBranch = True
        ' -1 marks that no item is selected yet, because valid indexes start at 0.
        tempCommandObj.CurrentlySelectedItemIndex = -1

        '--------------------
        Dim tempCommandItem As MyCommandItem
        ' With the start values -1 and 5 and a raise before every item, the slots run as follows.
        ' Interface 0/6, source 1/7, addr 2/8, mask 3/9, gateway 4/10, gwmetric 5/11, type 6/12,
        ' subinterface 7/13, store 8/14 and help 9/15 (Index/SyntaxPosition).
        Dim itemIndex As Integer = -1
        Dim syntaxPosition As Integer = 5
        '--------------------
        itemIndex = itemIndex + 1
        syntaxPosition = syntaxPosition + 1
        ReDim Preserve tempCommandObj.Item(itemIndex)
        ' The shared interface item keeps its own switch. Only its Index and SyntaxPosition are
        ' set, to 0 and 6.
        tempCommandObj.Item(itemIndex) = InitializeNesthInterfaceNameSharedSwitchData()
        tempCommandObj.Item(itemIndex).Index = itemIndex
        tempCommandObj.Item(itemIndex).SyntaxPosition = syntaxPosition

        '--------------------
        tempCommandItem = InitializeMyCommandItem()

        itemIndex = itemIndex + 1
        syntaxPosition = syntaxPosition + 1
        tempCommandItem.Index = itemIndex
        tempCommandItem.DisplayName = "Source"
        tempCommandItem.Switch = "source="
        tempCommandItem.InputControlType = InputControlTypeEnum.ComboBox
        ' Two combo entries, DHCP then Static, are created, and Count 2 matches the ReDim upper
        ' bound of 1. The IncrementComboIndex calls after the (True, True) call choose the entry
        ' for each DisplayName and Switch, so their pairing and order must stay together.
        ReDim tempCommandItem.ComboBoxItems.Item(1)
        tempCommandItem.ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        tempCommandItem.ComboBoxItems.Item(IncrementComboIndex()).DisplayName = "DHCP"
        tempCommandItem.ComboBoxItems.Item(IncrementComboIndex()).Switch = "dhcp"
        tempCommandItem.ComboBoxItems.Item(IncrementComboIndex()).DisplayName = "Static"
        tempCommandItem.ComboBoxItems.Item(IncrementComboIndex()).Switch = "static"
        tempCommandItem.ConcatenateTextValueToPrevText = True
        tempCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        tempCommandItem.SyntaxPosition = syntaxPosition
        ReDim Preserve tempCommandObj.Item(itemIndex)
        tempCommandObj.Item(itemIndex) = tempCommandItem

        '--------------------
        tempCommandItem = InitializeMyCommandItem()

        itemIndex = itemIndex + 1
        syntaxPosition = syntaxPosition + 1
        tempCommandItem.DisplayName = "IP Address"
        tempCommandItem.Switch = "addr="
        ' The policy text begins with the Source item's switch and its "static" option. The rest
        ' after "^" is left exactly as written and shared with the gateway item.
        tempCommandItem.DependencyPolicies = "source=static^14~24"
        tempCommandItem.Index = itemIndex
        tempCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ' The address item is marked required even though its policy ties it to the static source.
        tempCommandItem.IsRequired = True
        tempCommandItem.ConcatenateTextValueToPrevText = True
        ' AutoQuote is set on the address, mask, gateway and metric items but not on source, type,
        ' subinterface or store.
        tempCommandItem.AutoQuote = True
        tempCommandItem.SyntaxPosition = syntaxPosition
        tempCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        ReDim Preserve tempCommandObj.Item(itemIndex)
        tempCommandObj.Item(itemIndex) = tempCommandItem

        '--------------------
        tempCommandItem = InitializeMyCommandItem()

        itemIndex = itemIndex + 1
        syntaxPosition = syntaxPosition + 1
        tempCommandItem.DisplayName = "Subnet Mask"
        tempCommandItem.Switch = "mask="
        ' The mask's policy names the "addr=" switch, so it refers to the IP Address item built
        ' just before it, not to Source.
        tempCommandItem.DependencyPolicies = "addr=^14~24"
        tempCommandItem.Index = itemIndex
        tempCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tempCommandItem.ConcatenateTextValueToPrevText = True
        tempCommandItem.AutoQuote = True
        tempCommandItem.SyntaxPosition = syntaxPosition
        tempCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        ReDim Preserve tempCommandObj.Item(itemIndex)
        tempCommandObj.Item(itemIndex) = tempCommandItem

        '--------------------
        tempCommandItem = InitializeMyCommandItem()

        itemIndex = itemIndex + 1
        syntaxPosition = syntaxPosition + 1
        tempCommandItem.DisplayName = "Gateway Address"
        tempCommandItem.Switch = "gateway="
        ' The gateway uses the same policy string as the address item, so both refer to the Source
        ' item's static option.
        tempCommandItem.DependencyPolicies = "source=static^14~24"
        tempCommandItem.Index = itemIndex
        tempCommandItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ' One combo entry lets the user pick "none" instead of typing a gateway address. The ReDim
        ' upper bound of 0 and Count 1 must change together if entries are added.
        ReDim tempCommandItem.ComboBoxItems.Item(0)
        tempCommandItem.ComboBoxItems.Count = 1
        IncrementComboIndex(True, True)
        tempCommandItem.ComboBoxItems.Item(IncrementComboIndex()).DisplayName = "None"
        tempCommandItem.ComboBoxItems.Item(IncrementComboIndex()).Switch = "none"
        tempCommandItem.ConcatenateTextValueToPrevText = True
        tempCommandItem.AutoQuote = True
        tempCommandItem.SyntaxPosition = syntaxPosition
        tempCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        ReDim Preserve tempCommandObj.Item(itemIndex)
        tempCommandObj.Item(itemIndex) = tempCommandItem

        '--------------------
        tempCommandItem = InitializeMyCommandItem()

        itemIndex = itemIndex + 1
        syntaxPosition = syntaxPosition + 1
        tempCommandItem.DisplayName = "Gateway Metric"
        tempCommandItem.Switch = "gwmetric="
        ' The metric's policy names the "gateway=" switch, so it refers to the Gateway Address
        ' item built just before it.
        tempCommandItem.DependencyPolicies = "gateway=^14~24"
        tempCommandItem.Index = itemIndex
        tempCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tempCommandItem.ConcatenateTextValueToPrevText = True
        tempCommandItem.AutoQuote = True
        tempCommandItem.SyntaxPosition = syntaxPosition
        tempCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        ReDim Preserve tempCommandObj.Item(itemIndex)
        tempCommandObj.Item(itemIndex) = tempCommandItem

        '--------------------
        tempCommandItem = InitializeMyCommandItem()

        itemIndex = itemIndex + 1
        syntaxPosition = syntaxPosition + 1
        tempCommandItem.Index = itemIndex
        tempCommandItem.DisplayName = "Type"
        tempCommandItem.Switch = "type="
        tempCommandItem.InputControlType = InputControlTypeEnum.ComboBox
        ' Two entries, unicast then anycast, fill the ReDim upper bound of 1 and match Count 2.
        ' Their DisplayName and Switch pairs must stay in this call order.
        ReDim tempCommandItem.ComboBoxItems.Item(1)
        tempCommandItem.ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        tempCommandItem.ComboBoxItems.Item(IncrementComboIndex()).DisplayName = "Unicast Address (default)"
        tempCommandItem.ComboBoxItems.Item(IncrementComboIndex()).Switch = "unicast"
        tempCommandItem.ComboBoxItems.Item(IncrementComboIndex()).DisplayName = "Anycast Address"
        tempCommandItem.ComboBoxItems.Item(IncrementComboIndex()).Switch = "anycast"
        tempCommandItem.ConcatenateTextValueToPrevText = True
        tempCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        tempCommandItem.SyntaxPosition = syntaxPosition
        ReDim Preserve tempCommandObj.Item(itemIndex)
        tempCommandObj.Item(itemIndex) = tempCommandItem

        '--------------------
        tempCommandItem = InitializeMyCommandItem()

        itemIndex = itemIndex + 1
        syntaxPosition = syntaxPosition + 1
        tempCommandItem.Index = itemIndex
        tempCommandItem.DisplayName = "LUID of Sub-Interface"
        ' The subinterface item is a plain text box with no combo entries and no policy.
        tempCommandItem.Switch = "subinterface="
        tempCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tempCommandItem.ConcatenateTextValueToPrevText = True
        tempCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        tempCommandItem.SyntaxPosition = syntaxPosition
        ReDim Preserve tempCommandObj.Item(itemIndex)
        tempCommandObj.Item(itemIndex) = tempCommandItem

        '--------------------
        tempCommandItem = InitializeMyCommandItem()

        itemIndex = itemIndex + 1
        syntaxPosition = syntaxPosition + 1
        tempCommandItem.Index = itemIndex
        tempCommandItem.DisplayName = "Store"
        tempCommandItem.Switch = "store="
        tempCommandItem.InputControlType = InputControlTypeEnum.ComboBox
        ' The store combo repeats the same two entries, active then persistent, in the same order,
        ' with Count 2 matching the ReDim upper bound of 1.
        ReDim tempCommandItem.ComboBoxItems.Item(1)
        tempCommandItem.ComboBoxItems.Count = 2
        IncrementComboIndex(True, True)
        tempCommandItem.ComboBoxItems.Item(IncrementComboIndex()).DisplayName = "Address will disappear on next boot"
        tempCommandItem.ComboBoxItems.Item(IncrementComboIndex()).Switch = "active"
        tempCommandItem.ComboBoxItems.Item(IncrementComboIndex()).DisplayName = "Address will be persistent (Default)"
        tempCommandItem.ComboBoxItems.Item(IncrementComboIndex()).Switch = "persistent"
        tempCommandItem.ConcatenateTextValueToPrevText = True
        tempCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_

        tempCommandItem.SyntaxPosition = syntaxPosition
        ReDim Preserve tempCommandObj.Item(itemIndex)
        tempCommandObj.Item(itemIndex) = tempCommandItem

        '============SAME ITEM GROUP End=========================
        '--------------------
        Dim helpCommandItem As New MyCommandItem
        ' Help takes the next counter values, Index 9 and SyntaxPosition 15, so it always follows
        ' every parameter item.
        itemIndex = itemIndex + 1
        syntaxPosition = syntaxPosition + 1
        helpCommandItem.Index = itemIndex
        helpCommandItem.DisplayName = "Help"
        helpCommandItem.Switch = "/?"
        helpCommandItem.ExecuteOnDBLClick = True
        helpCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        helpCommandItem.IsHelpItem = True
        helpCommandItem.SyntaxPosition = syntaxPosition
        ReDim Preserve tempCommandObj.Item(itemIndex)
        tempCommandObj.Item(itemIndex) = helpCommandItem

        ' The last index is 9, so Count becomes 10, one more than the zero-based index.
        tempCommandObj.Count = itemIndex + 1

        ' The result is returned by assigning to the function name, which the caller receives when
        ' the function ends.
        InitializeNetshInterfaceIPSetAddressData = tempCommandObj
    End Function
End Module
