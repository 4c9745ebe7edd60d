' Builds the fixed two-entry leaf list for the RPC add command: a required text box for one or
' more subnets and a help entry that runs on double click, with both taken together rather than by
' single selection.
Option Strict Off
Option Explicit On

Module RPC_Add_Subnet
    Function InitializeNetshRPCAddSubnetData() As MyCommandItemCollection
        Dim add_subnet As MyCommandItemCollection
        add_subnet.Count = 2
        ' Upper bound 1 gives slots 0 and 1, matching the Count of 2, so both numbers must change
        ' together if an entry is added.
        ReDim add_subnet.Item(1)
        add_subnet.ExtractDataOfSelectedItemOnly = False
        add_subnet.IsEndOfBranch = True
        add_subnet.CurrentlySelectedItemIndex = -1
        add_subnet.ParentName = "Netsh RPC Add"

        Dim subnet_id_item As MyCommandItem
        subnet_id_item.Index = 0
        subnet_id_item.DisplayName = "Subnet(s)"
        subnet_id_item.InputControlType = InputControlTypeEnum.TextBox
        subnet_id_item.IsRequired = True
        subnet_id_item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Syntax positions are fixed at 5 and 6 here and do not read the global syntax counter.
        subnet_id_item.SyntaxPosition = 5
        add_subnet.Item(0) = subnet_id_item

        Dim help As MyCommandItem
        help.Index = 1
        help.DisplayName = "Help"
        help.Switch = "?"
        help.ExecuteOnDBLClick = True
        help.PermanentBgColor = globalHelpItemBackgroundColoR_
        help.IsHelpItem = True
        help.SyntaxPosition = 6
        add_subnet.Item(1) = help

        InitializeNetshRPCAddSubnetData = add_subnet
    End Function

End Module
