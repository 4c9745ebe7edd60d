''' <summary>
''' Builds the parameter list for Netsh Routing IP Set Filter. It holds a required interface name
''' and filter type, an action and a fragment-checking choice that are not required, and Help. The
''' filter-type and action combo boxes are built inline, each entry pairing a display text with its
''' own switch, while fragment checking reuses the shared enable/disable list. SyntaxPosition starts
''' at 6 and rises by one per slot, up to 10 for Help.
''' </summary>
Module Routing_IP_Set_Filter

    Function InitializeNetshRoutingIPSetFilterData() As MyCommandItemCollection
        Dim NetshRoutingIPSetFilter As MyCommandItemCollection


        NetshRoutingIPSetFilter.Count = 5
        ' Count = 5 gives an upper bound of 4, so slots 0 to 4.
        ReDim NetshRoutingIPSetFilter.Item(NetshRoutingIPSetFilter.Count - 1)
        NetshRoutingIPSetFilter.ExtractDataOfSelectedItemOnly = False
        NetshRoutingIPSetFilter.IsEndOfBranch = True
        ' The set interface list uses this same ParentName text.
        NetshRoutingIPSetFilter.ParentName = "Netsh Routing IP Set"

        NetshRoutingIPSetFilter.CurrentlySelectedItemIndex = -1

        Dim Name As New MyCommandItem
        With Name
            .Index = 0
            .DisplayName = "Interface Name"
            .Switch = "name="
            ' Group 43 is the number that every interface-name field in this document uses.
            .SharedValuesGroupIndex = 43
            .ConcatenateTextValueToPrevText = True
            .InputControlType = InputControlTypeEnum.TextBox
            .BrowseDialogType = Declarations.BrowseDialogTypeStruct.NicName
            .AutoQuote = True
            .IsRequired = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Position 6 here, one lower than the 7 the router-discovery interface lists give
            ' their name field.
            .SyntaxPosition = 6
        End With
        NetshRoutingIPSetFilter.Item(0) = Name

        Dim FilterType As New MyCommandItem
        With FilterType
            .Index = 1
            .DisplayName = "Filter Type"
            .Switch = "filtertype="
            .InputControlType = InputControlTypeEnum.ComboBox

            ' ReDim to an upper bound of 2 gives three entries, matching Count = 3.
            ReDim .ComboBoxItems.Item(2)
            .ComboBoxItems.Count = 3

            .ComboBoxItems.Item(0).DisplayName = "Dial-up"
            ' Display text and switch differ in each entry: the entry shown as "Dial-up" carries
            ' the switch "DIAL".
            .ComboBoxItems.Item(0).Switch = "DIAL"
            .ComboBoxItems.Item(1).DisplayName = "Input"
            .ComboBoxItems.Item(1).Switch = "INPUT"
            .ComboBoxItems.Item(2).DisplayName = "Output"
            .ComboBoxItems.Item(2).Switch = "OUTPUT"

            .ConcatenateTextValueToPrevText = True
            ' Filter Type and Name are required, while Action and Fragment Checking are not.
            .IsRequired = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With
        NetshRoutingIPSetFilter.Item(1) = FilterType

        Dim Action As New MyCommandItem
        With Action
            .Index = 2
            .DisplayName = "Action"
            .Switch = "action="
            .InputControlType = InputControlTypeEnum.ComboBox

            ' An upper bound of 1 gives two entries, drop and forward, matching Count = 2.
            ReDim .ComboBoxItems.Item(1)
            .ComboBoxItems.Count = 2

            .ComboBoxItems.Item(0).DisplayName = "Drop"
            .ComboBoxItems.Item(0).Switch = "drop"
            .ComboBoxItems.Item(1).DisplayName = "Forward"
            .ComboBoxItems.Item(1).Switch = "forward"

            .ConcatenateTextValueToPrevText = True
            ' Action and Fragment Checking use colour group 2, while Name and Filter Type use
            ' group 1.
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 8
        End With
        NetshRoutingIPSetFilter.Item(2) = Action

        Dim FragCheck As New MyCommandItem
        With FragCheck
            .Index = 3
            .DisplayName = "Fragment Checking"
            .Switch = "fragcheck="
            .InputControlType = InputControlTypeEnum.ComboBox
            ' The filter-type and action lists are built inline, but this field takes the shared
            ' enableDisableCombo_ list.
            .ComboBoxItems = enableDisableCombo_
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = 9
        End With
        NetshRoutingIPSetFilter.Item(3) = FragCheck

        Dim Help As New MyCommandItem
        With Help
            .Index = 4
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            ' 10 follows Fragment Checking's 9.
            .SyntaxPosition = 10
        End With
        NetshRoutingIPSetFilter.Item(4) = Help

        InitializeNetshRoutingIPSetFilterData = NetshRoutingIPSetFilter

    End Function

End Module
