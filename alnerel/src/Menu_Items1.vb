''' <summary>
''' Builds the menu data for the netsh routing IP IGMP set command as a two-level tree of
''' MyCommandItemCollection values. InitializeNetshRoutingIPIGMPSetData creates three top entries
''' and fills the SubCommandsCollection of the first two by calling the Global and Interface
''' builders. Each call therefore rebuilds the whole tree with fresh arrays. The two leaf builders
''' return parameter lists whose items carry a switch text, an input control and a SyntaxPosition
''' that continues after the parent's position 6. Every builder keeps Count, the array size and each
''' item's Index in step by hand.
''' </summary>
Module Routing_IP_IGMP_Set_Global
    Public Function InitializeNetshRoutingIPIGMPSetGlobalData() As MyCommandItemCollection
        ' The function name serves as the return variable. Count is set first so the array below
        ' can be sized from it: Count 2 gives an upper bound of 2 - 1 = 1, which means slots 0 and
        ' 1.
        InitializeNetshRoutingIPIGMPSetGlobalData.Count = 2
        InitializeNetshRoutingIPIGMPSetGlobalData.Item = New MyCommandItem(InitializeNetshRoutingIPIGMPSetGlobalData.Count - 1) {}
        InitializeNetshRoutingIPIGMPSetGlobalData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshRoutingIPIGMPSetGlobalData.IsEndOfBranch = True
        ' -1 lies outside the slot range 0 to Count-1, so the collection starts with no item
        ' marked as selected.
        InitializeNetshRoutingIPIGMPSetGlobalData.CurrentlySelectedItemIndex = -1
        InitializeNetshRoutingIPIGMPSetGlobalData.ParentName = "Netsh routing IP IGMP Set Global"
        ' A fresh local for the single parameter. Its Index must match the array slot it is stored
        ' in below.
        Dim oItemDetails As MyCommandItem
        oItemDetails.Index = 0
        oItemDetails.DisplayName = "Logging level"
        oItemDetails.Switch = "loglevel="
        oItemDetails.InputControlType = InputControlTypeEnum.ComboBox
        oItemDetails.AutoQuote = True
        oItemDetails.IsRequired = True
        ' Count 4 and the upper bound 3 are written separately and must agree. Each entry pairs a
        ' shown DisplayName with a lower-case Switch value.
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
        ' Positions 7 and 8 follow the SyntaxPosition of 6 given to the Set entry that leads to
        ' this collection.
        oItemDetails.SyntaxPosition = 7
        InitializeNetshRoutingIPIGMPSetGlobalData.Item(0) = oItemDetails
        ' Declared separately so the help entry starts with none of the parameter's fields, such
        ' as IsRequired or ComboBoxItems.
        Dim oHelpItemDetails As MyCommandItem
        oHelpItemDetails.Index = 1
        oHelpItemDetails.DisplayName = "Help"
        oHelpItemDetails.Switch = "/?"
        oHelpItemDetails.ExecuteOnDBLClick = True
        oHelpItemDetails.PermanentBgColor = globalHelpItemBackgroundColoR_
        oHelpItemDetails.IsHelpItem = True
        oHelpItemDetails.SyntaxPosition = 8
        InitializeNetshRoutingIPIGMPSetGlobalData.Item(1) = oHelpItemDetails
    End Function
End Module

Module Routing_IP_IGMP_Set_Interface
    Public Function InitializeNetshRoutingIPIGMPSetInterfaceData() As MyCommandItemCollection
        ' Count 12 gives an array with upper bound 11: eleven parameter slots from 0 to 10, plus
        ' the help entry in slot 11.
        InitializeNetshRoutingIPIGMPSetInterfaceData.Count = 12
        InitializeNetshRoutingIPIGMPSetInterfaceData.Item = New MyCommandItem(InitializeNetshRoutingIPIGMPSetInterfaceData.Count - 1) {}
        InitializeNetshRoutingIPIGMPSetInterfaceData.ExtractDataOfSelectedItemOnly = False
        InitializeNetshRoutingIPIGMPSetInterfaceData.IsEndOfBranch = True
        InitializeNetshRoutingIPIGMPSetInterfaceData.CurrentlySelectedItemIndex = -1
        InitializeNetshRoutingIPIGMPSetInterfaceData.ParentName = "Netsh routing IGMP Set Interface"
        ' oItemDetails is reused for every parameter. The help entry keeps its own variable, so it
        ' never inherits parameter fields.
        Dim oItemDetails, oHelpItemDetails As MyCommandItem

        oItemDetails.Index = 0
        oItemDetails.DisplayName = "Interface Name"
        oItemDetails.Switch = "name="
        oItemDetails.SharedValuesGroupIndex = 43
        oItemDetails.InputControlType = InputControlTypeEnum.TextBox
        oItemDetails.BrowseDialogType = BrowseDialogTypeStruct.NicName
        oItemDetails.AutoQuote = True
        oItemDetails.IsRequired = True
        oItemDetails.ConcatenateTextValueToPrevText = True
        oItemDetails.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItemDetails.SyntaxPosition = 7
        InitializeNetshRoutingIPIGMPSetInterfaceData.Item(0) = oItemDetails

        ' Assigning a new value before each parameter drops the fields set for the previous one,
        ' for example IsRequired and BrowseDialogType from the name item. As a result, only the
        ' interface name stays marked as required.
        oItemDetails = New MyCommandItem
        oItemDetails.Index = 1
        oItemDetails.DisplayName = "IGMP Protocol type"
        oItemDetails.Switch = "igmpprototype="
        oItemDetails.InputControlType = InputControlTypeEnum.ComboBox
        oItemDetails.AutoQuote = True
        ' Count 4 and the upper bound 3 must agree, as in the logging-level list.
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
        oItemDetails.SyntaxPosition = 8
        InitializeNetshRoutingIPIGMPSetInterfaceData.Item(1) = oItemDetails

        oItemDetails = New MyCommandItem
        oItemDetails.Index = 2
        oItemDetails.DisplayName = "IF Enabled"
        oItemDetails.Switch = "ifenabled="
        oItemDetails.InputControlType = InputControlTypeEnum.ComboBox
        oItemDetails.AutoQuote = True
        ' The enable and disable choices come from a shared collection rather than a list built
        ' here.
        oItemDetails.ComboBoxItems = enableDisableCombo_
        oItemDetails.ConcatenateTextValueToPrevText = True
        oItemDetails.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItemDetails.SyntaxPosition = 9
        InitializeNetshRoutingIPIGMPSetInterfaceData.Item(2) = oItemDetails

        oItemDetails = New MyCommandItem
        oItemDetails.Index = 3
        oItemDetails.DisplayName = "Robust Variable"
        oItemDetails.Switch = "robustvar="
        oItemDetails.InputControlType = InputControlTypeEnum.TextBox
        oItemDetails.AutoQuote = True
        oItemDetails.ConcatenateTextValueToPrevText = True
        oItemDetails.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' SyntaxPosition climbs by one per item, always equal to Index + 7. It runs from 7 for the
        ' name to 17 for the last parameter.
        oItemDetails.SyntaxPosition = 10
        InitializeNetshRoutingIPIGMPSetInterfaceData.Item(3) = oItemDetails

        oItemDetails = New MyCommandItem
        oItemDetails.Index = 4
        oItemDetails.DisplayName = "Generate Query Interval"
        oItemDetails.Switch = "genqueryinterval="
        oItemDetails.InputControlType = InputControlTypeEnum.TextBox
        oItemDetails.AutoQuote = True
        oItemDetails.ConcatenateTextValueToPrevText = True
        oItemDetails.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItemDetails.SyntaxPosition = 11
        InitializeNetshRoutingIPIGMPSetInterfaceData.Item(4) = oItemDetails

        oItemDetails = New MyCommandItem
        oItemDetails.Index = 5
        oItemDetails.DisplayName = "Generated Query host Response Time"
        oItemDetails.Switch = "genqueryresptime="
        oItemDetails.InputControlType = InputControlTypeEnum.TextBox
        oItemDetails.AutoQuote = True
        oItemDetails.ConcatenateTextValueToPrevText = True
        oItemDetails.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItemDetails.SyntaxPosition = 12
        InitializeNetshRoutingIPIGMPSetInterfaceData.Item(5) = oItemDetails

        oItemDetails = New MyCommandItem
        oItemDetails.Index = 6
        oItemDetails.DisplayName = "Start Up Query Count"
        oItemDetails.Switch = "startupquerycount="
        oItemDetails.InputControlType = InputControlTypeEnum.TextBox
        oItemDetails.AutoQuote = True
        oItemDetails.ConcatenateTextValueToPrevText = True
        oItemDetails.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItemDetails.SyntaxPosition = 13
        InitializeNetshRoutingIPIGMPSetInterfaceData.Item(6) = oItemDetails

        oItemDetails = New MyCommandItem
        oItemDetails.Index = 7
        oItemDetails.DisplayName = "Start Up Query Interval"
        oItemDetails.Switch = "startupqueryinterval="
        oItemDetails.InputControlType = InputControlTypeEnum.TextBox
        oItemDetails.AutoQuote = True
        oItemDetails.ConcatenateTextValueToPrevText = True
        oItemDetails.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItemDetails.SyntaxPosition = 14
        InitializeNetshRoutingIPIGMPSetInterfaceData.Item(7) = oItemDetails

        oItemDetails = New MyCommandItem
        oItemDetails.Index = 8
        oItemDetails.DisplayName = "Last Member Query Count"
        oItemDetails.Switch = "lastmemquerycount="
        oItemDetails.InputControlType = InputControlTypeEnum.TextBox
        oItemDetails.AutoQuote = True
        oItemDetails.ConcatenateTextValueToPrevText = True
        oItemDetails.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItemDetails.SyntaxPosition = 15
        InitializeNetshRoutingIPIGMPSetInterfaceData.Item(8) = oItemDetails

        oItemDetails = New MyCommandItem
        oItemDetails.Index = 9
        oItemDetails.DisplayName = "Last Member Query Interval"
        oItemDetails.Switch = "lastmemqueryinterval="
        oItemDetails.InputControlType = InputControlTypeEnum.TextBox
        oItemDetails.AutoQuote = True
        oItemDetails.ConcatenateTextValueToPrevText = True
        oItemDetails.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItemDetails.SyntaxPosition = 16
        InitializeNetshRoutingIPIGMPSetInterfaceData.Item(9) = oItemDetails

        oItemDetails = New MyCommandItem
        oItemDetails.Index = 10
        oItemDetails.DisplayName = "Accept Non Router Alert Packets"
        oItemDetails.Switch = "accnonrtralertpkts="
        oItemDetails.InputControlType = InputControlTypeEnum.ComboBox
        ' Uses the shared yes/no choices. Unlike its neighbours, this item leaves AutoQuote at its
        ' default.
        oItemDetails.ComboBoxItems = yesNoCombO_
        oItemDetails.ConcatenateTextValueToPrevText = True
        oItemDetails.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        oItemDetails.SyntaxPosition = 17
        InitializeNetshRoutingIPIGMPSetInterfaceData.Item(10) = oItemDetails

        oHelpItemDetails.Index = 11
        oHelpItemDetails.DisplayName = "Help"
        oHelpItemDetails.Switch = "/?"
        oHelpItemDetails.ExecuteOnDBLClick = True
        oHelpItemDetails.PermanentBgColor = globalHelpItemBackgroundColoR_
        oHelpItemDetails.IsHelpItem = True
        ' 18 continues the sequence: Index 11 + 7.
        oHelpItemDetails.SyntaxPosition = 18
        InitializeNetshRoutingIPIGMPSetInterfaceData.Item(11) = oHelpItemDetails
    End Function
End Module

Module Routing_IP_IGMP_Set
    Public Function InitializeNetshRoutingIPIGMPSetData() As MyCommandItemCollection
        ' Here the array is sized with a literal upper bound of 2 before Count is set to 3. The
        ' two numbers are not linked and must be kept in step by hand.
        InitializeNetshRoutingIPIGMPSetData.Item = New MyCommandItem(2) {}
        InitializeNetshRoutingIPIGMPSetData.Count = 3
        ' Unlike the two leaf collections, this one sets ExtractDataOfSelectedItemOnly to True and
        ' leaves IsEndOfBranch at its default. Its first two entries each lead into a
        ' sub-collection.
        InitializeNetshRoutingIPIGMPSetData.ExtractDataOfSelectedItemOnly = True
        InitializeNetshRoutingIPIGMPSetData.CurrentlySelectedItemIndex = -1
        InitializeNetshRoutingIPIGMPSetData.ParentName = "Netsh Routing IP IGMP Set"
        ' Array slots are filled in place. Every entry shares SyntaxPosition 6, one below the
        ' first position used inside the sub-collections.
        InitializeNetshRoutingIPIGMPSetData.Item(0).DisplayName = "Global"
        InitializeNetshRoutingIPIGMPSetData.Item(0).FullName = "IGMP Global Parameters"
        InitializeNetshRoutingIPIGMPSetData.Item(0).Switch = "global"
        InitializeNetshRoutingIPIGMPSetData.Item(0).SyntaxPosition = 6
        InitializeNetshRoutingIPIGMPSetData.Item(0).Index = 0
        ' Calls the Global builder at this point, so the two-slot global sub-tree is built anew
        ' each time this function runs.
        InitializeNetshRoutingIPIGMPSetData.Item(0).SubCommandsCollection = Routing_IP_IGMP_Set_Global.InitializeNetshRoutingIPIGMPSetGlobalData
        InitializeNetshRoutingIPIGMPSetData.Item(1).DisplayName = "Interface"
        InitializeNetshRoutingIPIGMPSetData.Item(1).FullName = "Interface Configuration Parameters"
        InitializeNetshRoutingIPIGMPSetData.Item(1).Switch = "interface"
        InitializeNetshRoutingIPIGMPSetData.Item(1).SyntaxPosition = 6
        InitializeNetshRoutingIPIGMPSetData.Item(1).Index = 1
        ' Likewise builds the twelve-slot interface sub-tree on every call.
        InitializeNetshRoutingIPIGMPSetData.Item(1).SubCommandsCollection = Routing_IP_IGMP_Set_Interface.InitializeNetshRoutingIPIGMPSetInterfaceData
        ' The help entry has no SubCommandsCollection and uses the switch "?" with
        ' ExecuteOnDBLClick. The leaf help entries instead use "/?" and also set IsHelpItem and a
        ' background colour.
        InitializeNetshRoutingIPIGMPSetData.Item(2).DisplayName = "Help"
        InitializeNetshRoutingIPIGMPSetData.Item(2).Switch = "?"
        InitializeNetshRoutingIPIGMPSetData.Item(2).SyntaxPosition = 6
        InitializeNetshRoutingIPIGMPSetData.Item(2).Index = 2
        InitializeNetshRoutingIPIGMPSetData.Item(2).ExecuteOnDBLClick = True
    End Function
End Module
