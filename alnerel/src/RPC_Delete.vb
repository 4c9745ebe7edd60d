' Builds the fixed two-entry leaf list for the RPC delete command: a required subnet text box and
' a help entry, with both values taken together rather than from one selection.
Option Strict Off
Option Explicit On

Module RPC_Delete
    Function InitializeNetshRPCDeleteData() As MyCommandItemCollection
        Dim delete_subnet As MyCommandItemCollection
        delete_subnet.Count = 2
        ' Upper bound 1 gives exactly the two slots that Count promises.
        ReDim delete_subnet.Item(1)
        delete_subnet.ExtractDataOfSelectedItemOnly = False
        delete_subnet.IsEndOfBranch = True
        delete_subnet.CurrentlySelectedItemIndex = -1
        delete_subnet.ParentName = "Netsh RPC Delete"

        Dim subnet_id_item As MyCommandItem
        subnet_id_item.Index = 0
        subnet_id_item.DisplayName = "Subnet(s)"
        subnet_id_item.InputControlType = InputControlTypeEnum.TextBox
        subnet_id_item.IsRequired = True
        subnet_id_item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' Positions 4 and 5 are one lower than in the add list, and the help switch here is /?
        ' rather than ?.
        subnet_id_item.SyntaxPosition = 4
        delete_subnet.Item(0) = subnet_id_item

        Dim help As MyCommandItem
        help.Index = 1
        help.DisplayName = "Help"
        help.Switch = "/?"
        help.ExecuteOnDBLClick = True
        help.PermanentBgColor = globalHelpItemBackgroundColoR_
        help.IsHelpItem = True
        help.SyntaxPosition = 5
        delete_subnet.Item(1) = help

        InitializeNetshRPCDeleteData = delete_subnet
    End Function

End Module
