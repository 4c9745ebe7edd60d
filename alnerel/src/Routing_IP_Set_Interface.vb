''' <summary>
''' Builds the parameter list for Netsh Routing IP Set Interface: a required interface name, a State
''' choice taken from the shared enable/disable list, and a Help entry. Name and State take
''' positions 6 and 7, and Help takes 17.
''' </summary>
Module Routing_IP_Set_Interface

    Function InitializeNetshRoutingIPSetInterfaceData() As MyCommandItemCollection
        Dim NetshRoutingIPSetInterface As MyCommandItemCollection


        NetshRoutingIPSetInterface.Count = 3
        ' Count = 3 gives an upper bound of 2, so slots 0 to 2.
        ReDim NetshRoutingIPSetInterface.Item(NetshRoutingIPSetInterface.Count - 1)
        NetshRoutingIPSetInterface.ExtractDataOfSelectedItemOnly = False
        NetshRoutingIPSetInterface.IsEndOfBranch = True
        ' This ParentName text is the same one the set filter list uses.
        NetshRoutingIPSetInterface.ParentName = "Netsh Routing IP Set"

        NetshRoutingIPSetInterface.CurrentlySelectedItemIndex = -1

        Dim Name As New MyCommandItem
        With Name
            .Index = 0
            .DisplayName = "Interface Name"
            .Switch = "name="
            ' Group 43 is the same one used by every other interface-name field in this document.
            .SharedValuesGroupIndex = 43
            .ConcatenateTextValueToPrevText = True
            .InputControlType = InputControlTypeEnum.TextBox
            .BrowseDialogType = Declarations.BrowseDialogTypeStruct.NicName
            .AutoQuote = True
            .IsRequired = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 6
        End With
        NetshRoutingIPSetInterface.Item(0) = Name

        Dim State As New MyCommandItem
        With State
            .Index = 1
            .DisplayName = "State"
            .Switch = "state="
            .InputControlType = InputControlTypeEnum.ComboBox
            ' These are the same enableDisableCombo_ choices used by the Discovery and Fragment
            ' Checking fields.
            .ComboBoxItems = enableDisableCombo_
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With
        NetshRoutingIPSetInterface.Item(1) = State

        Dim Help As New MyCommandItem
        With Help
            .Index = 2
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            ' Help is placed at 17 while State is at 7, so positions 8 to 16 are unused in this
            ' list.
            .SyntaxPosition = 17
        End With
        NetshRoutingIPSetInterface.Item(2) = Help

        InitializeNetshRoutingIPSetInterfaceData = NetshRoutingIPSetInterface

    End Function

End Module
