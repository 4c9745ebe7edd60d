''' <summary>
''' Builds and returns the parameter list for deleting a connection security rule, as a
''' MyCommandItemCollection whose Item array holds nine entries in a fixed order: Name, Type,
''' Profile, End Point 1, End Point 2, Port 1, Port 2, Protocol and Help. Each entry pairs a display
''' name with the switch text it contributes, plus the input control type and any combo box choices.
''' Every block follows the same steps: get a fresh item, advance both counters, set its fields,
''' grow the array by one with ReDim Preserve and store the item at the new slot. Because the
''' counters advance block by block, moving a block changes both its Index and its SyntaxPosition.
''' Count is set only after the last block, from the final Index.
''' </summary>
Module Advfirewall_ConSec_DeleteRule

    Public Function InitializeAdvfirewallConSecDeleteRuleData() As MyCommandItemCollection

        ' The function name serves as the result variable, so these flags and the items added
        ' below all land on the returned collection.
        InitializeAdvfirewallConSecDeleteRuleData.ExtractDataOfSelectedItemOnly = False
        InitializeAdvfirewallConSecDeleteRuleData.IsEndOfBranch = True
        ' -1 is outside the range of Item indexes, so the collection starts with no item selected.
        InitializeAdvfirewallConSecDeleteRuleData.CurrentlySelectedItemIndex = -1

        Dim Item As New MyCommandItem

        ' Both counters are advanced before each use. Index goes 0 to 8 and SyntaxPosition goes 5
        ' to 13: Name gets 0 and 5, Help gets 8 and 13.
        Dim Index As Integer = -1
        Dim ParentIndex As Integer = 4

        'Name
        Item = InitializeMyCommandItem()
        Index += 1
        ParentIndex += 1

        Item.Index = Index
        Item.DisplayName = "Name"
        Item.Switch = "name="
        Item.InputControlType = InputControlTypeEnum.TextBox
        ' Name is the only item marked IsRequired and the only one with AutoQuote set.
        Item.IsRequired = True
        Item.AutoQuote = True
        ' Every parameter item sets ConcatenateTextValueToPrevText; the Help item does not.
        Item.ConcatenateTextValueToPrevText = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = ParentIndex


        ' ReDim Preserve grows the array to Index + 1 slots and keeps the items already stored.
        ' After this block the array has one slot, at 0.
        ReDim Preserve InitializeAdvfirewallConSecDeleteRuleData.Item(Index)
        InitializeAdvfirewallConSecDeleteRuleData.Item(Index) = Item


        'Type
        Item = InitializeMyCommandItem()
        Index += 1
        ParentIndex += 1

        Item.Index = Index
        Item.DisplayName = "Type"
        Item.Switch = "type="
        Item.InputControlType = InputControlTypeEnum.ComboBox

        'type combo box items
        ReDim Item.ComboBoxItems.Item(1)
        Item.ComboBoxItems.Count = 2

        ' Every list filled through IncrementComboIndex is preceded by this call with True as its
        ' first argument. Each DisplayName/Switch pair is then written through calls with False.
        IncrementComboIndex(True, True)

        Item.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Dynamic"
        Item.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "dynamic"

        ' "(default)" is only display text. Nothing here preselects this entry.
        Item.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Static (default)"
        Item.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "static"

        Item.ConcatenateTextValueToPrevText = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = ParentIndex


        ReDim Preserve InitializeAdvfirewallConSecDeleteRuleData.Item(Index)
        InitializeAdvfirewallConSecDeleteRuleData.Item(Index) = Item


        'Profile
        Item = InitializeMyCommandItem()
        Index += 1
        ParentIndex += 1

        Item.Index = Index
        Item.DisplayName = "Profile"
        Item.Switch = "profile="
        Item.InputControlType = InputControlTypeEnum.ComboBox

        'profile combo box items
        ReDim Item.ComboBoxItems.Item(3)
        Item.ComboBoxItems.Count = 4

        IncrementComboIndex(True, True)

        Item.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Any (default)"
        Item.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "any"

        Item.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Domain"
        Item.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "domain"

        Item.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Private"
        Item.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "private"

        Item.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Public"
        Item.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "public"

        Item.ConcatenateTextValueToPrevText = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = ParentIndex


        ReDim Preserve InitializeAdvfirewallConSecDeleteRuleData.Item(Index)
        InitializeAdvfirewallConSecDeleteRuleData.Item(Index) = Item


        'END POINT 1
        Item = InitializeMyCommandItem()
        Index += 1
        ParentIndex += 1

        Item.Index = Index
        Item.DisplayName = "End Point 1"
        Item.Switch = "endpoint1="
        Item.InputControlType = InputControlTypeEnum.ComboBox

        'end point 1 combo box items
        ReDim Item.ComboBoxItems.Item(5)
        Item.ComboBoxItems.Count = 6

        Item.ComboBoxItems.Item(0).DisplayName = "Any"
        Item.ComboBoxItems.Item(0).Switch = "any"

        Item.ComboBoxItems.Item(1).DisplayName = "Default Gateway"
        Item.ComboBoxItems.Item(1).Switch = "defaultgateway"

        Item.ComboBoxItems.Item(2).DisplayName = "DHCP"
        Item.ComboBoxItems.Item(2).Switch = "dhcp"

        Item.ComboBoxItems.Item(3).DisplayName = "DNS"
        Item.ComboBoxItems.Item(3).Switch = "dns"

        Item.ComboBoxItems.Item(4).DisplayName = "Local Subnet"
        Item.ComboBoxItems.Item(4).Switch = "localsubnet"

        Item.ComboBoxItems.Item(5).DisplayName = "WINS"
        Item.ComboBoxItems.Item(5).Switch = "wins"

        Item.ConcatenateTextValueToPrevText = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = ParentIndex

        ReDim Preserve InitializeAdvfirewallConSecDeleteRuleData.Item(Index)
        InitializeAdvfirewallConSecDeleteRuleData.Item(Index) = Item


        'END POINT 2
        Item = InitializeMyCommandItem()
        Index += 1
        ParentIndex += 1

        Item.Index = Index
        Item.DisplayName = "End Point 2"
        Item.Switch = "endpoint2="
        Item.InputControlType = InputControlTypeEnum.ComboBox

        'end point 2 combo box items
        ReDim Item.ComboBoxItems.Item(5)
        Item.ComboBoxItems.Count = 6

        Item.ComboBoxItems.Item(0).DisplayName = "Any"
        Item.ComboBoxItems.Item(0).Switch = "any"

        Item.ComboBoxItems.Item(1).DisplayName = "Default Gateway"
        Item.ComboBoxItems.Item(1).Switch = "defaultgateway"

        Item.ComboBoxItems.Item(2).DisplayName = "DHCP"
        Item.ComboBoxItems.Item(2).Switch = "dhcp"

        Item.ComboBoxItems.Item(3).DisplayName = "DNS"
        Item.ComboBoxItems.Item(3).Switch = "dns"

        Item.ComboBoxItems.Item(4).DisplayName = "Local Subnet"
        Item.ComboBoxItems.Item(4).Switch = "localsubnet"

        Item.ComboBoxItems.Item(5).DisplayName = "WINS"
        Item.ComboBoxItems.Item(5).Switch = "wins"

        Item.ConcatenateTextValueToPrevText = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = ParentIndex

        ReDim Preserve InitializeAdvfirewallConSecDeleteRuleData.Item(Index)
        InitializeAdvfirewallConSecDeleteRuleData.Item(Index) = Item


        'Port1
        Item = InitializeMyCommandItem()
        Index += 1
        ParentIndex += 1

        Item.Index = Index
        Item.DisplayName = "Port 1"
        Item.Switch = "port1="

        'For Connection Security Rules, the protocol must be tcp or udp to use the port1/port2 parameters.
        Item.DependencyPolicies = "protocol=tcp^14~24,protocol=udp^14~24"

        Item.InputControlType = InputControlTypeEnum.ComboBox

        'Port1 combo box items
        ReDim Item.ComboBoxItems.Item(0)
        Item.ComboBoxItems.Count = 1

        IncrementComboIndex(True, True)

        Item.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Any (default)"
        Item.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "any"

        Item.ConcatenateTextValueToPrevText = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = ParentIndex

        ReDim Preserve InitializeAdvfirewallConSecDeleteRuleData.Item(Index)
        InitializeAdvfirewallConSecDeleteRuleData.Item(Index) = Item


        'Port2
        Item = InitializeMyCommandItem()
        Index += 1
        ParentIndex += 1

        Item.Index = Index
        Item.DisplayName = "Port 2"
        Item.Switch = "port2="

        'For Connection Security Rules, the protocol must be tcp or udp to use the port1/port2 parameters.
        Item.DependencyPolicies = "protocol=tcp^14~24,protocol=udp^14~24"

        Item.InputControlType = InputControlTypeEnum.ComboBox

        'Port2 combo box items
        ReDim Item.ComboBoxItems.Item(0)
        Item.ComboBoxItems.Count = 1

        IncrementComboIndex(True, True)

        Item.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Any (default)"
        Item.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "any"

        Item.ConcatenateTextValueToPrevText = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = ParentIndex

        ReDim Preserve InitializeAdvfirewallConSecDeleteRuleData.Item(Index)
        InitializeAdvfirewallConSecDeleteRuleData.Item(Index) = Item

        'Protocol
        Item = InitializeMyCommandItem()
        Index += 1
        ParentIndex += 1

        Item.Index = Index
        Item.DisplayName = "Protocol"
        Item.Switch = "protocol="
        ' Protocol is the only item here set to TextAndComboBox. Port 1 and Port 2 depend on its
        ' tcp and udp values.
        Item.InputControlType = InputControlTypeEnum.TextAndComboBox 'Combobox

        'Protocol combo box items
        ReDim Item.ComboBoxItems.Item(4)
        Item.ComboBoxItems.Count = 5

        IncrementComboIndex(True, True)

        Item.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "Any (default)"
        Item.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "any"

        Item.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "ICMPv4"
        Item.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "icmpv4"

        Item.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "ICMPv6"
        Item.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "icmpv6"

        Item.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "TCP"
        Item.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "tcp"

        Item.ComboBoxItems.Item(IncrementComboIndex(False, True)).DisplayName = "UDP"
        Item.ComboBoxItems.Item(IncrementComboIndex(False, True)).Switch = "udp"


        Item.ConcatenateTextValueToPrevText = True
        Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        Item.SyntaxPosition = ParentIndex

        ReDim Preserve InitializeAdvfirewallConSecDeleteRuleData.Item(Index)
        InitializeAdvfirewallConSecDeleteRuleData.Item(Index) = Item


        'Help------------------------------------------------------------------
        Item = New MyCommandItem
        Index += 1
        ParentIndex += 1

        Item.Index = Index
        Item.DisplayName = "Help"
        Item.Switch = "/?"
        ' Only the Help item sets ExecuteOnDBLClick and IsHelpItem. It also takes the help
        ' background color instead of the group color used by every parameter item.
        Item.ExecuteOnDBLClick = True
        Item.PermanentBgColor = globalHelpItemBackgroundColoR_
        Item.IsHelpItem = True
        Item.SyntaxPosition = ParentIndex

        ' This is the last item stored. Index is then 8, so the Count assignment below yields 9,
        ' the number of slots in Item.
        ReDim Preserve InitializeAdvfirewallConSecDeleteRuleData.Item(Index)
        InitializeAdvfirewallConSecDeleteRuleData.Item(Index) = Item

        'End of data

        InitializeAdvfirewallConSecDeleteRuleData.Count = Index + 1

    End Function

End Module
