''' <summary>
''' "Show" menu for the DNS proxy. Global runs directly and Interface opens a subpage.
''' </summary>
Module Routing_IP_DNSProxy_Show
    ''' <summary>
    ''' Builds the DNS proxy Show menu and hands it back through the function name, which serves as
    ''' the return value. Slot 0 runs as it stands, slot 1 carries a ready-built subpage and slot 2
    ''' asks for help.
    ''' </summary>
    Public Function InitializeNetshRoutingIPDNSProxyShowData() As MyCommandItemCollection
        ' Upper bound 2 gives three slots, matching Count = 3.
        InitializeNetshRoutingIPDNSProxyShowData.Item = New MyCommandItem(2) {}
        InitializeNetshRoutingIPDNSProxyShowData.Count = 3
        ' Menu pages in this file set this True and leave IsEndOfBranch at its default of False.
        ' The parameter pages further down use the opposite pair, False here and IsEndOfBranch
        ' True.
        InitializeNetshRoutingIPDNSProxyShowData.ExtractDataOfSelectedItemOnly = True
        ' Starting below the lowest slot, 0, means no entry counts as chosen when the menu first
        ' appears.
        InitializeNetshRoutingIPDNSProxyShowData.CurrentlySelectedItemIndex = -1
        InitializeNetshRoutingIPDNSProxyShowData.ParentName = "Netsh Routing IP DNSProxy Show"
        InitializeNetshRoutingIPDNSProxyShowData.Item(0).DisplayName = "Global"
        InitializeNetshRoutingIPDNSProxyShowData.Item(0).FullName = "Global DNS Proxy Parameters for All Routed Interfaces"
        InitializeNetshRoutingIPDNSProxyShowData.Item(0).Switch = "global"
        ' All three entries share position 6, so whichever one is picked fills the same word.
        ' Counting netsh, routing, ip and dnsproxy as 1 to 4 and show as 5, "global" becomes the
        ' sixth word.
        InitializeNetshRoutingIPDNSProxyShowData.Item(0).SyntaxPosition = 6
        InitializeNetshRoutingIPDNSProxyShowData.Item(0).Index = 0
        ' Only Global and Help run on double click. Interface leaves this at False and opens its
        ' subpage instead.
        InitializeNetshRoutingIPDNSProxyShowData.Item(0).ExecuteOnDBLClick = True
        ' IsLeaf marks Global as having no subpage, unlike Interface, which carries a
        ' SubCommandsCollection.
        InitializeNetshRoutingIPDNSProxyShowData.Item(0).IsLeaf = True
        InitializeNetshRoutingIPDNSProxyShowData.Item(1).DisplayName = "Interface"
        InitializeNetshRoutingIPDNSProxyShowData.Item(1).FullName = "DNS Proxy Parameters for an Interface"
        InitializeNetshRoutingIPDNSProxyShowData.Item(1).Switch = "interface"
        ' Same position 6 as Global, because Interface is an alternative to it rather than a
        ' further word after it.
        InitializeNetshRoutingIPDNSProxyShowData.Item(1).SyntaxPosition = 6
        InitializeNetshRoutingIPDNSProxyShowData.Item(1).Index = 1
        ' The interface page's builder runs at this point, so its data is created together with
        ' this menu.
        InitializeNetshRoutingIPDNSProxyShowData.Item(1).SubCommandsCollection = Routing_IP_DNSProxy_Show_Interface.InitializeNetshRoutingIPDNSProxyShowInterfaceData
        ' Help gets no FullName, unlike the two named entries above it. Its "?" takes position 6
        ' like its siblings, so it follows the show verb directly.
        InitializeNetshRoutingIPDNSProxyShowData.Item(2).DisplayName = "Help"
        InitializeNetshRoutingIPDNSProxyShowData.Item(2).Switch = "?"
        InitializeNetshRoutingIPDNSProxyShowData.Item(2).SyntaxPosition = 6
        InitializeNetshRoutingIPDNSProxyShowData.Item(2).Index = 2
        InitializeNetshRoutingIPDNSProxyShowData.Item(2).ExecuteOnDBLClick = True
    End Function
End Module

''' <summary>
''' Top-level DNS proxy menu: Dump, Install, Set, Show, Uninstall and Help. The verbs sit at
''' position 5, after the four words of the command path.
''' </summary>
Module Routing_IP_DNSProxy
    ''' <summary>
    ''' Builds the top DNS proxy menu with six entries in slots 0 to 5. Dump, Install and Uninstall
    ''' run on double click, while Set and Show receive whole collections from their builders.
    ''' </summary>
    Public Function InitializeNetshRoutingIPDNSProxyData() As MyCommandItemCollection
        ' Six slots, Item(0) to Item(5), to match Count = 6. The Index of each entry below must
        ' equal its slot.
        InitializeNetshRoutingIPDNSProxyData.Item = New MyCommandItem(5) {}
        InitializeNetshRoutingIPDNSProxyData.Count = 6
        ' True here, as on the other menu pages, because the six verbs are alternatives that share
        ' one word position.
        InitializeNetshRoutingIPDNSProxyData.ExtractDataOfSelectedItemOnly = True
        InitializeNetshRoutingIPDNSProxyData.CurrentlySelectedItemIndex = -1
        ' Dump sits at position 5 and runs on double click. For example, choosing it alone gives
        ' the five-word command ending in "dump".
        InitializeNetshRoutingIPDNSProxyData.Item(0).DisplayName = "Dump"
        InitializeNetshRoutingIPDNSProxyData.Item(0).FullName = "Display Configuration Script"
        InitializeNetshRoutingIPDNSProxyData.Item(0).Switch = "dump"
        InitializeNetshRoutingIPDNSProxyData.Item(0).SyntaxPosition = 5
        InitializeNetshRoutingIPDNSProxyData.Item(0).Index = 0
        InitializeNetshRoutingIPDNSProxyData.Item(0).ExecuteOnDBLClick = True
        ' Install is built like Dump, with position 5 and double-click run, and it also adds
        ' IsLeaf below.
        InitializeNetshRoutingIPDNSProxyData.Item(1).DisplayName = "Install"
        InitializeNetshRoutingIPDNSProxyData.Item(1).FullName = "Install the Routing Protocol Under IP"
        InitializeNetshRoutingIPDNSProxyData.Item(1).Switch = "install"
        InitializeNetshRoutingIPDNSProxyData.Item(1).SyntaxPosition = 5
        InitializeNetshRoutingIPDNSProxyData.Item(1).Index = 1
        InitializeNetshRoutingIPDNSProxyData.Item(1).ExecuteOnDBLClick = True
        ' Install and Uninstall run on double click and have no subpage. Set and Show instead open
        ' the pages built by their builder functions.
        InitializeNetshRoutingIPDNSProxyData.Item(1).IsLeaf = True
        ' Set has no ExecuteOnDBLClick. It is reached through the collection that
        ' Routing_IP_DNSProxy_Set.InitializeNetshRoutingIPDNSProxySetData returns.
        InitializeNetshRoutingIPDNSProxyData.Item(2).DisplayName = "Set"
        InitializeNetshRoutingIPDNSProxyData.Item(2).FullName = "Set Configuration Entry"
        InitializeNetshRoutingIPDNSProxyData.Item(2).Switch = "set"
        InitializeNetshRoutingIPDNSProxyData.Item(2).SyntaxPosition = 5
        InitializeNetshRoutingIPDNSProxyData.Item(2).Index = 2
        ' Set and Show call their builders here, so their whole subtrees are built along with this
        ' menu, and each call produces a new collection.
        InitializeNetshRoutingIPDNSProxyData.Item(2).SubCommandsCollection = Routing_IP_DNSProxy_Set.InitializeNetshRoutingIPDNSProxySetData
        InitializeNetshRoutingIPDNSProxyData.Item(3).DisplayName = "Show"
        InitializeNetshRoutingIPDNSProxyData.Item(3).FullName = "Show Configuration Information"
        InitializeNetshRoutingIPDNSProxyData.Item(3).Switch = "show"
        InitializeNetshRoutingIPDNSProxyData.Item(3).SyntaxPosition = 5
        InitializeNetshRoutingIPDNSProxyData.Item(3).Index = 3
        ' Building Show also runs the Show Interface builder inside it. So this single assignment
        ' runs two builders, and each one makes a new collection.
        InitializeNetshRoutingIPDNSProxyData.Item(3).SubCommandsCollection = Routing_IP_DNSProxy_Show.InitializeNetshRoutingIPDNSProxyShowData
        ' Uninstall mirrors Install: position 5, double-click run, IsLeaf True.
        InitializeNetshRoutingIPDNSProxyData.Item(4).DisplayName = "Uninstall"
        InitializeNetshRoutingIPDNSProxyData.Item(4).FullName = "Remove the Routing Protocol Under IP"
        InitializeNetshRoutingIPDNSProxyData.Item(4).Switch = "uninstall"
        InitializeNetshRoutingIPDNSProxyData.Item(4).SyntaxPosition = 5
        InitializeNetshRoutingIPDNSProxyData.Item(4).Index = 4
        InitializeNetshRoutingIPDNSProxyData.Item(4).ExecuteOnDBLClick = True
        InitializeNetshRoutingIPDNSProxyData.Item(4).IsLeaf = True
        ' Help takes the last slot, so its Index of 5 equals Count - 1. Adding a verb means moving
        ' Help up and raising both the array bound and Count.
        InitializeNetshRoutingIPDNSProxyData.Item(5).DisplayName = "Help"
        InitializeNetshRoutingIPDNSProxyData.Item(5).Switch = "?"
        InitializeNetshRoutingIPDNSProxyData.Item(5).SyntaxPosition = 6
        InitializeNetshRoutingIPDNSProxyData.Item(5).Index = 5
        InitializeNetshRoutingIPDNSProxyData.Item(5).ExecuteOnDBLClick = True
    End Function
End Module

''' <summary>
''' Parameter page for "add interface". The name is required, and the other ten parameters are left
''' optional because New resets IsRequired to False.
''' </summary>
Module Routing_IP_IGMP_Add_Interface
    ''' <summary>
    ''' Builds the Add Interface parameter page. Each entry is filled in oItemDetails and then
    ''' written into its slot. Slot, Index and SyntaxPosition move together: slot 4 has Index 4 and
    ''' position 7 + 4 = 11.
    ''' </summary>
    Public Function InitializeNetshRoutingIPIGMPAddInterfaceData() As MyCommandItemCollection
        ' Count is set before the array because the next line reads it to size the array.
        InitializeNetshRoutingIPIGMPAddInterfaceData.Count = 12
        ' Count = 12 gives an upper bound of 11: slots 0 to 10 hold the name plus ten parameters,
        ' and slot 11 holds help.
        InitializeNetshRoutingIPIGMPAddInterfaceData.Item = New MyCommandItem(InitializeNetshRoutingIPIGMPAddInterfaceData.Count - 1) {}
        InitializeNetshRoutingIPIGMPAddInterfaceData.ExtractDataOfSelectedItemOnly = False
        ' Marks this collection as a parameter page, the opposite of the menu pages, which leave
        ' this False.
        InitializeNetshRoutingIPIGMPAddInterfaceData.IsEndOfBranch = True
        InitializeNetshRoutingIPIGMPAddInterfaceData.CurrentlySelectedItemIndex = -1
        InitializeNetshRoutingIPIGMPAddInterfaceData.ParentName = "Netsh routing IGMP Add Interface"
        ' Both variables start with default field values. oItemDetails is reset with New between
        ' entries, and oHelpItemDetails is filled only once.
        Dim oItemDetails, oHelpItemDetails As MyCommandItem

        ' The interface name is the only entry on this page with IsRequired, a browse dialog and a
        ' shared values group.
        oItemDetails.Index = 0
        oItemDetails.DisplayName = "Interface Name"
        oItemDetails.Switch = "name="
        ' Same group 43 as the interface name on the Set and Delete interface pages.
        oItemDetails.SharedValuesGroupIndex = 43
        oItemDetails.InputControlType = InputControlTypeEnum.TextBox
        ' NicName browsing belongs to this entry alone. The New before the next entry clears it,
        ' so the later text boxes get no browse dialog.
        oItemDetails.BrowseDialogType = BrowseDialogTypeStruct.NicName
        oItemDetails.AutoQuote = True
        oItemDetails.IsRequired = True
        ' Every parameter entry on this page, slots 0 to 10, sets this flag. The help entry does
        ' not.
        oItemDetails.ConcatenateTextValueToPrevText = True
        oItemDetails.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Position 7 is the first word after the command path: netsh, routing, ip, igmp, add and
        ' interface fill 1 to 6.
        oItemDetails.SyntaxPosition = 7
        InitializeNetshRoutingIPIGMPAddInterfaceData.Item(0) = oItemDetails

        ' New before each entry stops the previous entry's settings (IsRequired, BrowseDialogType,
        ' SharedValuesGroupIndex, ComboBoxItems) from leaking into this one.
        oItemDetails = New MyCommandItem
        oItemDetails.Index = 1
        oItemDetails.DisplayName = "IGMP Protocol type"
        oItemDetails.Switch = "igmpprototype="
        oItemDetails.InputControlType = InputControlTypeEnum.ComboBox
        oItemDetails.AutoQuote = True
        ' Four choices fill Item(0) to Item(3). Switch holds the lower-case text used in the
        ' command, and DisplayName holds the label shown.
        oItemDetails.ComboBoxItems.Count = 4
        oItemDetails.ComboBoxItems.Item = New MyComboBoxItemStruct(3) {}
        oItemDetails.ComboBoxItems.Item(0).DisplayName = "IGMPrtrV1"
        oItemDetails.ComboBoxItems.Item(0).Switch = "igmprtrv1"
        oItemDetails.ComboBoxItems.Item(1).DisplayName = "IGMPrtrV2"
        oItemDetails.ComboBoxItems.Item(1).Switch = "igmprtrv2"
        oItemDetails.ComboBoxItems.Item(2).DisplayName = "IGMPrtrV3"
        oItemDetails.ComboBoxItems.Item(2).Switch = "igmprtrv3"
        oItemDetails.ComboBoxItems.Item(3).DisplayName = "IGMPProxy"
        oItemDetails.ComboBoxItems.Item(3).Switch = "igmpproxy"
        oItemDetails.ConcatenateTextValueToPrevText = True
        oItemDetails.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Position 8 is 7 plus slot 1, following the slot-plus-7 rule used through slot 10.
        oItemDetails.SyntaxPosition = 8
        InitializeNetshRoutingIPIGMPAddInterfaceData.Item(1) = oItemDetails

        oItemDetails = New MyCommandItem
        oItemDetails.Index = 2
        oItemDetails.DisplayName = "IF Enabled"
        oItemDetails.Switch = "ifenabled="
        ' A ComboBox entry needs ComboBoxItems filled. Here it is taken from the shared list
        ' instead of being built inline.
        oItemDetails.InputControlType = InputControlTypeEnum.ComboBox
        oItemDetails.AutoQuote = True
        ' Shared enable/disable list, the same one the Set Interface page uses.
        oItemDetails.ComboBoxItems = enableDisableCombo_
        oItemDetails.ConcatenateTextValueToPrevText = True
        oItemDetails.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItemDetails.SyntaxPosition = 9
        InitializeNetshRoutingIPIGMPAddInterfaceData.Item(2) = oItemDetails

        oItemDetails = New MyCommandItem
        oItemDetails.Index = 3
        oItemDetails.DisplayName = "Robust Variable"
        oItemDetails.Switch = "robustvar="
        ' Slots 3 to 9 are plain text boxes. This page sets no choice list or value range for
        ' them, so whatever is typed is used as the value.
        oItemDetails.InputControlType = InputControlTypeEnum.TextBox
        oItemDetails.AutoQuote = True
        oItemDetails.ConcatenateTextValueToPrevText = True
        oItemDetails.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItemDetails.SyntaxPosition = 10
        InitializeNetshRoutingIPIGMPAddInterfaceData.Item(3) = oItemDetails

        oItemDetails = New MyCommandItem
        oItemDetails.Index = 4
        oItemDetails.DisplayName = "Generate Query Interval"
        oItemDetails.Switch = "genqueryinterval="
        oItemDetails.InputControlType = InputControlTypeEnum.TextBox
        oItemDetails.AutoQuote = True
        oItemDetails.ConcatenateTextValueToPrevText = True
        oItemDetails.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Slot 4 at position 11 continues the run. If slots are reordered, this number must be
        ' recomputed along with Index.
        oItemDetails.SyntaxPosition = 11
        InitializeNetshRoutingIPIGMPAddInterfaceData.Item(4) = oItemDetails

        oItemDetails = New MyCommandItem
        oItemDetails.Index = 5
        oItemDetails.DisplayName = "Generated Query host Response Time"
        oItemDetails.Switch = "genqueryresptime="
        oItemDetails.InputControlType = InputControlTypeEnum.TextBox
        oItemDetails.AutoQuote = True
        oItemDetails.ConcatenateTextValueToPrevText = True
        oItemDetails.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItemDetails.SyntaxPosition = 12
        InitializeNetshRoutingIPIGMPAddInterfaceData.Item(5) = oItemDetails

        oItemDetails = New MyCommandItem
        oItemDetails.Index = 6
        oItemDetails.DisplayName = "Start Up Query Count"
        oItemDetails.Switch = "startupquerycount="
        oItemDetails.InputControlType = InputControlTypeEnum.TextBox
        oItemDetails.AutoQuote = True
        oItemDetails.ConcatenateTextValueToPrevText = True
        oItemDetails.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItemDetails.SyntaxPosition = 13
        InitializeNetshRoutingIPIGMPAddInterfaceData.Item(6) = oItemDetails

        oItemDetails = New MyCommandItem
        oItemDetails.Index = 7
        oItemDetails.DisplayName = "Start Up Query Interval"
        oItemDetails.Switch = "startupqueryinterval="
        oItemDetails.InputControlType = InputControlTypeEnum.TextBox
        oItemDetails.AutoQuote = True
        oItemDetails.ConcatenateTextValueToPrevText = True
        oItemDetails.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItemDetails.SyntaxPosition = 14
        InitializeNetshRoutingIPIGMPAddInterfaceData.Item(7) = oItemDetails

        oItemDetails = New MyCommandItem
        oItemDetails.Index = 8
        oItemDetails.DisplayName = "Last Member Query Count"
        oItemDetails.Switch = "lastmemquerycount="
        oItemDetails.InputControlType = InputControlTypeEnum.TextBox
        oItemDetails.AutoQuote = True
        oItemDetails.ConcatenateTextValueToPrevText = True
        oItemDetails.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItemDetails.SyntaxPosition = 15
        InitializeNetshRoutingIPIGMPAddInterfaceData.Item(8) = oItemDetails

        oItemDetails = New MyCommandItem
        oItemDetails.Index = 9
        oItemDetails.DisplayName = "Last Member Query Interval"
        oItemDetails.Switch = "lastmemqueryinterval="
        oItemDetails.InputControlType = InputControlTypeEnum.TextBox
        oItemDetails.AutoQuote = True
        oItemDetails.ConcatenateTextValueToPrevText = True
        oItemDetails.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItemDetails.SyntaxPosition = 16
        InitializeNetshRoutingIPIGMPAddInterfaceData.Item(9) = oItemDetails

        oItemDetails = New MyCommandItem
        ' Slot 10 is the last parameter, at position 17. Help then takes slot 11 at position 18.
        oItemDetails.Index = 10
        oItemDetails.DisplayName = "Accept Non Router Alert Packets"
        oItemDetails.Switch = "accnonrtralertpkts="
        oItemDetails.InputControlType = InputControlTypeEnum.ComboBox
        ' Shared yes/no list instead of choices built inline.
        oItemDetails.ComboBoxItems = yesNoCombO_
        oItemDetails.ConcatenateTextValueToPrevText = True
        oItemDetails.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItemDetails.SyntaxPosition = 17
        InitializeNetshRoutingIPIGMPAddInterfaceData.Item(10) = oItemDetails

        ' Help follows the last parameter, in slot 11 at position 18.
        oHelpItemDetails.Index = 11
        oHelpItemDetails.DisplayName = "Help"
        oHelpItemDetails.Switch = "/?"
        oHelpItemDetails.ExecuteOnDBLClick = True
        oHelpItemDetails.PermanentBgColor = globalHelpItemBackgroundColoR_
        oHelpItemDetails.IsHelpItem = True
        oHelpItemDetails.SyntaxPosition = 18
        ' oHelpItemDetails was never reset with New, so its fields are only the defaults plus the
        ' settings made just above.
        InitializeNetshRoutingIPIGMPAddInterfaceData.Item(11) = oHelpItemDetails
    End Function
End Module

''' <summary>
''' Menu page for "add", offering only Interface and Help.
''' </summary>
Module Routing_IP_IGMP_Add
    ''' <summary>
    ''' Builds the Add menu: Interface in slot 0 opens the full parameter page, and Help in slot 1
    ''' runs on double click.
    ''' </summary>
    Public Function InitializeNetshRoutingIPIGMPAddData() As MyCommandItemCollection
        ' Upper bound 1 gives two slots, matching Count = 2.
        InitializeNetshRoutingIPIGMPAddData.Item = New MyCommandItem(1) {}
        InitializeNetshRoutingIPIGMPAddData.Count = 2
        InitializeNetshRoutingIPIGMPAddData.ExtractDataOfSelectedItemOnly = True
        InitializeNetshRoutingIPIGMPAddData.CurrentlySelectedItemIndex = -1
        InitializeNetshRoutingIPIGMPAddData.ParentName = "Netsh Routing IP IGMP Add"
        InitializeNetshRoutingIPIGMPAddData.Item(0).DisplayName = "Interface"
        InitializeNetshRoutingIPIGMPAddData.Item(0).FullName = "Configure IGMP on the Specified Interface"
        InitializeNetshRoutingIPIGMPAddData.Item(0).Switch = "interface"
        ' Position 6 follows the add verb at 5. The parameter page's entries then start at 7.
        InitializeNetshRoutingIPIGMPAddData.Item(0).SyntaxPosition = 6
        InitializeNetshRoutingIPIGMPAddData.Item(0).Index = 0
        ' The whole Add Interface page, all twelve entries, is built at this point, each time this
        ' menu is built.
        InitializeNetshRoutingIPIGMPAddData.Item(0).SubCommandsCollection = Routing_IP_IGMP_Add_Interface.InitializeNetshRoutingIPIGMPAddInterfaceData
        InitializeNetshRoutingIPIGMPAddData.Item(1).DisplayName = "Help"
        ' "?" at position 6 ends the command right after the add verb.
        InitializeNetshRoutingIPIGMPAddData.Item(1).Switch = "?"
        InitializeNetshRoutingIPIGMPAddData.Item(1).SyntaxPosition = 6
        InitializeNetshRoutingIPIGMPAddData.Item(1).Index = 1
        InitializeNetshRoutingIPIGMPAddData.Item(1).ExecuteOnDBLClick = True
    End Function
End Module

''' <summary>
''' Parameter page for "delete interface", holding only the required interface name and help.
''' </summary>
Module Routing_IP_IGMP_Delete_Interface
    ''' <summary>
    ''' Builds the Delete Interface page. The required name sits in slot 0 and help in slot 1, and
    ''' Count = 2 sizes the array.
    ''' </summary>
    Public Function InitializeNetshRoutingIPIGMPDeleteInterfaceData() As MyCommandItemCollection
        InitializeNetshRoutingIPIGMPDeleteInterfaceData.Count = 2
        InitializeNetshRoutingIPIGMPDeleteInterfaceData.Item = New MyCommandItem(InitializeNetshRoutingIPIGMPDeleteInterfaceData.Count - 1) {}
        InitializeNetshRoutingIPIGMPDeleteInterfaceData.ExtractDataOfSelectedItemOnly = False
        ' A parameter page, so IsEndOfBranch is True and ExtractDataOfSelectedItemOnly above is
        ' False.
        InitializeNetshRoutingIPIGMPDeleteInterfaceData.IsEndOfBranch = True
        InitializeNetshRoutingIPIGMPDeleteInterfaceData.CurrentlySelectedItemIndex = -1
        InitializeNetshRoutingIPIGMPDeleteInterfaceData.ParentName = "Netsh routing IGMP Delete Interface"
        Dim oItemDetails, oHelpItemDetails As MyCommandItem

        ' Built the same way as the name entry on the Add and Set interface pages: required,
        ' NicName browse, position 7.
        oItemDetails.Index = 0
        oItemDetails.DisplayName = "Interface Name"
        oItemDetails.Switch = "name="
        ' Group 43 again, matching the name fields on the Add and Set interface pages.
        oItemDetails.SharedValuesGroupIndex = 43
        oItemDetails.InputControlType = InputControlTypeEnum.TextBox
        oItemDetails.BrowseDialogType = BrowseDialogTypeStruct.NicName
        oItemDetails.AutoQuote = True
        oItemDetails.IsRequired = True
        oItemDetails.ConcatenateTextValueToPrevText = True
        oItemDetails.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItemDetails.SyntaxPosition = 7
        InitializeNetshRoutingIPIGMPDeleteInterfaceData.Item(0) = oItemDetails


        ' Help's Index of 1 is Count - 1, the last slot.
        oHelpItemDetails.Index = 1
        oHelpItemDetails.DisplayName = "Help"
        oHelpItemDetails.Switch = "/?"
        oHelpItemDetails.ExecuteOnDBLClick = True
        oHelpItemDetails.PermanentBgColor = globalHelpItemBackgroundColoR_
        oHelpItemDetails.IsHelpItem = True
        ' Help keeps position 18, the same number as on the Add and Set interface pages, which is
        ' above the name's 7.
        oHelpItemDetails.SyntaxPosition = 18
        InitializeNetshRoutingIPIGMPDeleteInterfaceData.Item(1) = oHelpItemDetails
    End Function
End Module

''' <summary>
''' Menu page for "delete". Interface in slot 0 opens the Delete Interface page, and Help in slot 1
''' runs on double click.
''' </summary>
Module Routing_IP_IGMP_Delete
    Public Function InitializeNetshRoutingIPIGMPDeleteData() As MyCommandItemCollection
        ' Two slots from an upper bound of 1. Count = 2 on the next line must match it.
        InitializeNetshRoutingIPIGMPDeleteData.Item = New MyCommandItem(1) {}
        InitializeNetshRoutingIPIGMPDeleteData.Count = 2
        InitializeNetshRoutingIPIGMPDeleteData.ExtractDataOfSelectedItemOnly = True
        InitializeNetshRoutingIPIGMPDeleteData.CurrentlySelectedItemIndex = -1
        InitializeNetshRoutingIPIGMPDeleteData.ParentName = "Netsh Routing IP IGMP Delete"
        InitializeNetshRoutingIPIGMPDeleteData.Item(0).DisplayName = "Interface"
        InitializeNetshRoutingIPIGMPDeleteData.Item(0).FullName = "Remove an IGMP Router or proxy from the Specified Interface"
        InitializeNetshRoutingIPIGMPDeleteData.Item(0).Switch = "interface"
        InitializeNetshRoutingIPIGMPDeleteData.Item(0).SyntaxPosition = 6
        InitializeNetshRoutingIPIGMPDeleteData.Item(0).Index = 0
        ' Building this menu also builds the two-entry Delete Interface page right here.
        InitializeNetshRoutingIPIGMPDeleteData.Item(0).SubCommandsCollection = Routing_IP_IGMP_Delete_Interface.InitializeNetshRoutingIPIGMPDeleteInterfaceData
        InitializeNetshRoutingIPIGMPDeleteData.Item(1).DisplayName = "Help"
        InitializeNetshRoutingIPIGMPDeleteData.Item(1).Switch = "?"
        InitializeNetshRoutingIPIGMPDeleteData.Item(1).SyntaxPosition = 6
        InitializeNetshRoutingIPIGMPDeleteData.Item(1).Index = 1
        InitializeNetshRoutingIPIGMPDeleteData.Item(1).ExecuteOnDBLClick = True
    End Function
End Module

''' <summary>
''' Parameter page for "dump", holding an optional output file and help.
''' </summary>
Module Routing_IP_IGMP_Dump
    ''' <summary>
    ''' Builds the Dump page. An optional output file sits in slot 0 and help in slot 1, with
    ''' positions 7 and 8.
    ''' </summary>
    Public Function InitializeNetshRoutingIPIGMPDumpData() As MyCommandItemCollection
        InitializeNetshRoutingIPIGMPDumpData.Count = 2
        ' The bound comes from Count - 1, so Count = 2 gives slots 0 and 1.
        InitializeNetshRoutingIPIGMPDumpData.Item = New MyCommandItem(InitializeNetshRoutingIPIGMPDumpData.Count - 1) {}
        InitializeNetshRoutingIPIGMPDumpData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshRoutingIPIGMPDumpData.IsEndOfBranch = True
        InitializeNetshRoutingIPIGMPDumpData.CurrentlySelectedItemIndex = -1
        Dim oItemDetails, oHelpItemDetails As MyCommandItem

        ' Optional because IsRequired stays at its default of False, so the dump can run with no
        ' file chosen.
        oItemDetails.Index = 0
        oItemDetails.DisplayName = "Output To File"
        ' ">" is the shell redirect, so the path given here becomes the file that receives the
        ' dump output.
        oItemDetails.Switch = ">"
        oItemDetails.InputControlType = InputControlTypeEnum.TextBox
        ' A save dialog is used because the target file may not exist yet.
        oItemDetails.BrowseDialogType = BrowseDialogTypeStruct.FileSave
        oItemDetails.AutoQuote = True
        oItemDetails.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Position 7 puts the redirect after netsh, routing, ip, igmp and dump, plus the word at
        ' 6.
        oItemDetails.SyntaxPosition = 7
        InitializeNetshRoutingIPIGMPDumpData.Item(0) = oItemDetails


        ' Help directly follows the single parameter, at position 8.
        oHelpItemDetails.Index = 1
        oHelpItemDetails.DisplayName = "Help"
        oHelpItemDetails.Switch = "/?"
        oHelpItemDetails.ExecuteOnDBLClick = True
        oHelpItemDetails.PermanentBgColor = globalHelpItemBackgroundColoR_
        oHelpItemDetails.IsHelpItem = True
        oHelpItemDetails.SyntaxPosition = 8
        InitializeNetshRoutingIPIGMPDumpData.Item(1) = oHelpItemDetails
    End Function
End Module

''' <summary>
''' Parameter page for "install", holding an optional logging level and help.
''' </summary>
Module Routing_IP_IGMP_Install
    ''' <summary>
    ''' Builds the Install page. An optional logging level sits in slot 0 and help in slot 1.
    ''' </summary>
    Public Function InitializeNetshRoutingIPIGMPInstallData() As MyCommandItemCollection
        InitializeNetshRoutingIPIGMPInstallData.Count = 2
        InitializeNetshRoutingIPIGMPInstallData.Item = New MyCommandItem(InitializeNetshRoutingIPIGMPInstallData.Count - 1) {}
        InitializeNetshRoutingIPIGMPInstallData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshRoutingIPIGMPInstallData.IsEndOfBranch = True
        InitializeNetshRoutingIPIGMPInstallData.CurrentlySelectedItemIndex = -1
        ' The ParentName text differs from the Set Global page's only in the last word.
        InitializeNetshRoutingIPIGMPInstallData.ParentName = "Netsh routing IP IGMP Install"
        Dim oItemDetails, oHelpItemDetails As MyCommandItem

        ' Same four levels as the Set Global page, but not marked required here, since IsRequired
        ' is never set.
        oItemDetails.Index = 0
        oItemDetails.DisplayName = "Logging level"
        oItemDetails.Switch = "loglevel="
        oItemDetails.InputControlType = InputControlTypeEnum.ComboBox
        oItemDetails.AutoQuote = True
        ' Count 4 pairs with the upper bound of 3 on the next line, and the two must change
        ' together.
        oItemDetails.ComboBoxItems.Count = 4
        oItemDetails.ComboBoxItems.Item = New MyComboBoxItemStruct(3) {}
        oItemDetails.ComboBoxItems.Item(0).DisplayName = "None"
        oItemDetails.ComboBoxItems.Item(0).Switch = "none"
        oItemDetails.ComboBoxItems.Item(1).DisplayName = "Error"
        oItemDetails.ComboBoxItems.Item(1).Switch = "error"
        oItemDetails.ComboBoxItems.Item(2).DisplayName = "Warn"
        oItemDetails.ComboBoxItems.Item(2).Switch = "warn"
        oItemDetails.ComboBoxItems.Item(3).DisplayName = "Info"
        oItemDetails.ComboBoxItems.Item(3).Switch = "info"
        oItemDetails.ConcatenateTextValueToPrevText = True
        oItemDetails.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Position 7 follows the install verb at 5 and the word at 6. Help sits at 8 below.
        oItemDetails.SyntaxPosition = 7
        InitializeNetshRoutingIPIGMPInstallData.Item(0) = oItemDetails


        ' As on the other parameter pages, help uses "/?", is marked IsHelpItem and is the last
        ' slot.
        oHelpItemDetails.Index = 1
        oHelpItemDetails.DisplayName = "Help"
        oHelpItemDetails.Switch = "/?"
        oHelpItemDetails.ExecuteOnDBLClick = True
        oHelpItemDetails.PermanentBgColor = globalHelpItemBackgroundColoR_
        oHelpItemDetails.IsHelpItem = True
        oHelpItemDetails.SyntaxPosition = 8
        InitializeNetshRoutingIPIGMPInstallData.Item(1) = oHelpItemDetails
    End Function
End Module
