Option Strict Off
Option Explicit On
''' <summary>
''' Builds the "netsh routing ipx add interface" leaf list, with a required interface name field in
''' slot 0 and a help entry in slot 1.
''' </summary>
Module Routing_IPX_Add_Interface
	
    ''' <summary>
    ''' Hand-numbered like the filter list: Count 2 with upper bound 1 gives slots 0 and 1.
    ''' </summary>
    Function InitializeNetshRoutingIPXAddInterfaceData() As MyCommandItemCollection
        Dim NetshRoutingIPXAddInterfaceData As MyCommandItemCollection

        NetshRoutingIPXAddInterfaceData.Count = 2
        ReDim NetshRoutingIPXAddInterfaceData.Item(1)
        ' False because this is a leaf, so every field is read, not just a selected one.
        NetshRoutingIPXAddInterfaceData.ExtractDataOfSelectedItemOnly = False
        NetshRoutingIPXAddInterfaceData.IsEndOfBranch = True
        ' -1 is outside the valid slots 0 and 1, so no entry starts selected.
        NetshRoutingIPXAddInterfaceData.CurrentlySelectedItemIndex = -1
        NetshRoutingIPXAddInterfaceData.ParentName = "Netsh routing ipx Add interface"

        ' InterfaceItem holds the help entry despite its name.
        Dim NameItem, InterfaceItem As MyCommandItem


        'Interface Name
        NameItem = New MyCommandItem
        NameItem.Index = 0
        NameItem.DisplayName = "Interface Name"
        ' Group 43 is the same value set on the interface name fields of the other lists.
        NameItem.SharedValuesGroupIndex = 43
        NameItem.InputControlType = InputControlTypeEnum.TextBox
        NameItem.BrowseDialogType = BrowseDialogTypeStruct.NicName
        NameItem.AutoQuote = True
        NameItem.IsRequired = True
        NameItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Fixed positions are used here, 7 for the name and 8 for help, with no use of
        ' globalNextSyntaxPosition_.
        NameItem.SyntaxPosition = 7
        NetshRoutingIPXAddInterfaceData.Item(0) = NameItem

        'Help option
        InterfaceItem = New MyCommandItem
        ' Index 1 must match the slot the item is stored in below, and must stay under Count.
        InterfaceItem.Index = 1
        InterfaceItem.DisplayName = "Help"
        InterfaceItem.Switch = "/?"
        InterfaceItem.ExecuteOnDBLClick = True
        InterfaceItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        InterfaceItem.IsHelpItem = True
        InterfaceItem.SyntaxPosition = 8
        NetshRoutingIPXAddInterfaceData.Item(1) = InterfaceItem

        InitializeNetshRoutingIPXAddInterfaceData = NetshRoutingIPXAddInterfaceData
    End Function
End Module
