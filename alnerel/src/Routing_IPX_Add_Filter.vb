' Builds the fixed parameter list for "netsh routing ipx add filter": eleven MyCommandItem
' entries, each given display text, a switch, an input control, a colour group and a hard-coded
' syntax position, then stored in the array slot that matches its Index. Unlike the IPv6 builders
' in this document, it neither reads nor changes globalNextSyntaxPosition_. Its positions 7 to 16
' and 18 therefore stay the same whatever was built before it. The collection is marked as the end
' of a branch and returned whole to the caller.
Option Strict Off
Option Explicit On
Module Routing_IPX_Add_Filter
	
    Function InitializeNetshRoutingIPXAddFilterData() As MyCommandItemCollection
        Dim NetshRoutingIPXAddFilterData As MyCommandItemCollection

        ' Count and the ReDim upper bound must agree: Item(10) gives slots 0 to 10, which are the
        ' eleven entries filled below, so adding a parameter means raising both and giving it the
        ' next Index.
        NetshRoutingIPXAddFilterData.Count = 11
        ReDim NetshRoutingIPXAddFilterData.Item(10)
        ' False here, as in the other collections that set IsEndOfBranch, while the menu
        ' collections in Routing_IPv6.vb set it True.
        NetshRoutingIPXAddFilterData.ExtractDataOfSelectedItemOnly = False
        NetshRoutingIPXAddFilterData.IsEndOfBranch = True
        NetshRoutingIPXAddFilterData.CurrentlySelectedItemIndex = -1
        NetshRoutingIPXAddFilterData.ParentName = "Netsh routing ipx Add filter"

        Dim NameItem, ModeItem, tempmyItem_1, tempmyItem_2, tempmyItem_3 As MyCommandItem
        Dim tempmyItem_4, tempmyItem_5, tempmyItem_6, HelpItem, tempmyItem_8, tempmyItem_9 As MyCommandItem


        'Interface Name
        NameItem = New MyCommandItem
        NameItem.Index = 0
        NameItem.DisplayName = "Interface Name"
        ' 43 is the same SharedValuesGroupIndex given to the interface-name items in the IPv6
        ' persistent-route and show builders, so all of them carry one shared group number.
        NameItem.SharedValuesGroupIndex = 43
        NameItem.BrowseDialogType = BrowseDialogTypeStruct.NicName
        NameItem.InputControlType = InputControlTypeEnum.TextBox
        NameItem.AutoQuote = True
        NameItem.IsRequired = True
        NameItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Name and Mode set no Switch and take positions 7 and 8, ahead of every keyword=
        ' parameter.
        NameItem.SyntaxPosition = 7
        NetshRoutingIPXAddFilterData.Item(0) = NameItem

        'Mode
        ModeItem = New MyCommandItem
        ModeItem.Index = 1
        ModeItem.DisplayName = "Mode"
        ModeItem.InputControlType = InputControlTypeEnum.TextAndComboBox
        ModeItem.AutoQuote = True
        ModeItem.IsRequired = True
        ' The combo list holds two entries: Count 2 matches ReDim Item(1), which gives slots 0 and
        ' 1. Each entry pairs a shown label with the upper-case keyword kept in Switch.
        ModeItem.ComboBoxItems.Count = 2
        ReDim ModeItem.ComboBoxItems.Item(1)
        ModeItem.ComboBoxItems.Item(0).DisplayName = "Input"
        ModeItem.ComboBoxItems.Item(0).Switch = "INPUT"
        ModeItem.ComboBoxItems.Item(1).DisplayName = "Output"
        ModeItem.ComboBoxItems.Item(1).Switch = "OUTPUT"
        ModeItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ModeItem.SyntaxPosition = 8
        NetshRoutingIPXAddFilterData.Item(1) = ModeItem

        'Source Net Mask
        tempmyItem_1 = New MyCommandItem
        tempmyItem_1.Index = 2
        tempmyItem_1.DisplayName = "Source Net Mask"
        tempmyItem_1.Switch = "SRCNET="
        tempmyItem_1.InputControlType = InputControlTypeEnum.TextBox
        tempmyItem_1.AutoQuote = True
        ' The six address items (positions 9 to 14) all pair a switch ending in "=" with
        ' ConcatenateTextValueToPrevText and AutoQuote. Sources use colour group 2 and
        ' destinations use colour group 3.
        tempmyItem_1.ConcatenateTextValueToPrevText = True
        tempmyItem_1.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        tempmyItem_1.SyntaxPosition = 9
        NetshRoutingIPXAddFilterData.Item(2) = tempmyItem_1

        'SrcNode
        tempmyItem_2 = New MyCommandItem
        tempmyItem_2.Index = 3
        tempmyItem_2.DisplayName = "Source Node"
        tempmyItem_2.Switch = "SRCNODE="
        tempmyItem_2.InputControlType = InputControlTypeEnum.TextBox
        tempmyItem_2.AutoQuote = True
        tempmyItem_2.ConcatenateTextValueToPrevText = True
        tempmyItem_2.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        tempmyItem_2.SyntaxPosition = 10
        NetshRoutingIPXAddFilterData.Item(3) = tempmyItem_2

        'Source Socket
        tempmyItem_3 = New MyCommandItem
        tempmyItem_3.Index = 4
        tempmyItem_3.DisplayName = "Source Socket"
        tempmyItem_3.Switch = "SRCSOCKET="
        tempmyItem_3.InputControlType = InputControlTypeEnum.TextBox
        tempmyItem_3.AutoQuote = True
        tempmyItem_3.ConcatenateTextValueToPrevText = True
        tempmyItem_3.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        tempmyItem_3.SyntaxPosition = 11
        NetshRoutingIPXAddFilterData.Item(4) = tempmyItem_3

        'Dest Net Mask
        tempmyItem_4 = New MyCommandItem
        tempmyItem_4.Index = 5
        tempmyItem_4.DisplayName = "Destination Network Mask"
        tempmyItem_4.Switch = "DSTNET="
        tempmyItem_4.InputControlType = InputControlTypeEnum.TextBox
        tempmyItem_4.AutoQuote = True
        tempmyItem_4.ConcatenateTextValueToPrevText = True
        tempmyItem_4.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        tempmyItem_4.SyntaxPosition = 12
        NetshRoutingIPXAddFilterData.Item(5) = tempmyItem_4

        'Dest Node
        tempmyItem_5 = New MyCommandItem
        tempmyItem_5.Index = 6
        tempmyItem_5.DisplayName = "Destination Node"
        tempmyItem_5.Switch = "DSTNODE="
        tempmyItem_5.InputControlType = InputControlTypeEnum.TextBox
        tempmyItem_5.AutoQuote = True
        tempmyItem_5.ConcatenateTextValueToPrevText = True
        tempmyItem_5.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        tempmyItem_5.SyntaxPosition = 13
        NetshRoutingIPXAddFilterData.Item(6) = tempmyItem_5

        'Dest Socket
        tempmyItem_6 = New MyCommandItem
        tempmyItem_6.Index = 7
        tempmyItem_6.DisplayName = "Destination Socket"
        tempmyItem_6.Switch = "DSTSOCKET="
        tempmyItem_6.InputControlType = InputControlTypeEnum.TextBox
        tempmyItem_6.AutoQuote = True
        tempmyItem_6.ConcatenateTextValueToPrevText = True
        tempmyItem_6.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        tempmyItem_6.SyntaxPosition = 14
        NetshRoutingIPXAddFilterData.Item(7) = tempmyItem_6

        'Pkt Type
        tempmyItem_8 = New MyCommandItem
        ' Packet type goes back to colour group 1 with Name, Mode and Log, and index 8 fills the
        ' slot after the six address items.
        tempmyItem_8.Index = 8
        tempmyItem_8.DisplayName = "Packet Type"
        tempmyItem_8.Switch = "PKTTYPE="
        tempmyItem_8.InputControlType = InputControlTypeEnum.TextBox
        tempmyItem_8.AutoQuote = True
        tempmyItem_8.ConcatenateTextValueToPrevText = True
        tempmyItem_8.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tempmyItem_8.SyntaxPosition = 15
        NetshRoutingIPXAddFilterData.Item(8) = tempmyItem_8

        'Log
        tempmyItem_9 = New MyCommandItem
        tempmyItem_9.Index = 9
        tempmyItem_9.DisplayName = "Log"
        tempmyItem_9.Switch = "LOG"
        ' Log is a bare switch with no "=" and a CheckBox control, so it sets neither AutoQuote
        ' nor ConcatenateTextValueToPrevText.
        tempmyItem_9.InputControlType = InputControlTypeEnum.CheckBox
        tempmyItem_9.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tempmyItem_9.SyntaxPosition = 16
        NetshRoutingIPXAddFilterData.Item(9) = tempmyItem_9


        'Help option
        HelpItem = New MyCommandItem
        HelpItem.Index = 10
        HelpItem.DisplayName = "Help"
        ' The help switch here is "/?", while the IPv6 builders use "?". It takes position 18, so
        ' no item in this list uses 17.
        HelpItem.Switch = "/?"
        HelpItem.ExecuteOnDBLClick = True
        HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpItem.IsHelpItem = True
        HelpItem.SyntaxPosition = 18
        NetshRoutingIPXAddFilterData.Item(10) = HelpItem

        InitializeNetshRoutingIPXAddFilterData = NetshRoutingIPXAddFilterData
    End Function
End Module
