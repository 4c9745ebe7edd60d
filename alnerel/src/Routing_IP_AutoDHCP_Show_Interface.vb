''' <summary>
''' Builds the end-of-branch parameter list for Show Interface: one required interface-name text box
''' with the NIC-name browse dialog, set up as in Set Interface, plus a Help item.
''' </summary>
Module Routing_IP_AutoDHCP_Show_Interface

Public Function InitializeNetshRoutingIPAutoDHCPShowInterfaceData() As MyCommandItemCollection

    Dim cl As New MyCommandItemCollection

    cl.Count = 2
    ' Count 2 with upper bound 1 gives slots 0 and 1.
    ReDim cl.Item(1)

    cl.ExtractDataOfSelectedItemOnly = False
    cl.IsEndOfBranch = True
    cl.CurrentlySelectedItemIndex = -1
    cl.ParentName = "Netsh routing AutoDHCP Show Interface"

    '*****************************************************************************************
    Dim interfacename As New MyCommandItem

    interfacename.Index = 0
    interfacename.DisplayName = "Interface Name"
    interfacename.Switch = "name="
    ' Shares group index 43 with the interface-name fields of Set Interface and Delete Filter.
    interfacename.SharedValuesGroupIndex = 43
    interfacename.InputControlType = InputControlTypeEnum.TextBox
    interfacename.BrowseDialogType = BrowseDialogTypeStruct.NicName
    interfacename.AutoQuote = True
    ' The name is the only value field in this list, and it is required.
    interfacename.IsRequired = True
    interfacename.ConcatenateTextValueToPrevText = True
    interfacename.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    interfacename.SyntaxPosition = 7
    cl.Item(0) = interfacename

    '*****************************************************************************************
    Dim help As New MyCommandItem

    help.Index = 1
    help.DisplayName = "Help"
    help.Switch = "?"
    help.ExecuteOnDBLClick = True
    help.PermanentBgColor = globalHelpItemBackgroundColoR_
    help.IsHelpItem = True
    help.SyntaxPosition = 9
    cl.Item(1) = help

    InitializeNetshRoutingIPAutoDHCPShowInterfaceData = cl

End Function

End Module
