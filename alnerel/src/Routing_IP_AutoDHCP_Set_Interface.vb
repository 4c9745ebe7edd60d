''' <summary>
''' Builds the end-of-branch parameter list for Set Interface: a required interface-name text box
''' with a NIC-name browse dialog, a required Mode combo box, and Help, at positions 7, 8 and 9.
''' </summary>
Module Routing_IP_AutoDHCP_Set_Interface

Public Function InitializeNetshRoutingIPAutoDHCPSetInterfaceData() As MyCommandItemCollection

    Dim cl As New MyCommandItemCollection

    cl.Count = 3
    ReDim cl.Item(2)

    cl.ExtractDataOfSelectedItemOnly = False
    cl.IsEndOfBranch = True
    cl.CurrentlySelectedItemIndex = -1
    cl.ParentName = "Netsh routing AutoDHCP Set Interface"

    '*****************************************************************************************
    Dim interfacename As New MyCommandItem

    interfacename.Index = 0
    interfacename.DisplayName = "Interface Name"
    interfacename.Switch = "name="
    ' Group index 43 is also given to the interface-name fields in Show Interface and Delete
    ' Filter.
    interfacename.SharedValuesGroupIndex = 43
    interfacename.InputControlType = InputControlTypeEnum.TextBox
    ' Besides plain typing, the text box is given the NicName browse dialog type.
    interfacename.BrowseDialogType = BrowseDialogTypeStruct.NicName
    interfacename.AutoQuote = True
    interfacename.IsRequired = True
    interfacename.ConcatenateTextValueToPrevText = True
    interfacename.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    interfacename.SyntaxPosition = 7
    cl.Item(0) = interfacename

    '*****************************************************************************************
    Dim mode As New MyCommandItem

    mode.Index = 1
    mode.DisplayName = "Mode"
    mode.Switch = "mode="
    mode.InputControlType = InputControlTypeEnum.ComboBox
    mode.AutoQuote = True
    ' Mode reuses the shared enableDisableCombo_ list instead of building its own choices the way
    ' Set Global does for log level.
    mode.ComboBoxItems = enableDisableCombo_
    ' Both the name and the mode are marked required here.
    mode.IsRequired = True
    mode.ConcatenateTextValueToPrevText = True
    mode.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    mode.SyntaxPosition = 8
    cl.Item(1) = mode

    '*****************************************************************************************
    Dim help As New MyCommandItem

    help.Index = 2
    help.DisplayName = "Help"
    help.Switch = "/?"
    help.ExecuteOnDBLClick = True
    help.PermanentBgColor = globalHelpItemBackgroundColoR_
    help.IsHelpItem = True
    help.SyntaxPosition = 9
    cl.Item(2) = help

    InitializeNetshRoutingIPAutoDHCPSetInterfaceData = cl

End Function

End Module
