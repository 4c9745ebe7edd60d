''' <summary>
''' Builds the end-of-branch parameter list for adding an AutoDHCP exclusion. It holds one required,
''' auto-quoted text field for the IP address with switch exclusion=, followed by a /? Help item;
''' ExtractDataOfSelectedItemOnly is False here, unlike in the command-level collections above it.
''' </summary>
Module Routing_IP_AutoDHCP_Add_Exclusion

Public Function InitializeNetshRoutingIPAutoDHCPAddExclusionData() As MyCommandItemCollection

    Dim cl As New MyCommandItemCollection

    ' Count is set before the ReDim here, but the two must still agree: upper bound 1 gives slots
    ' 0 and 1.
    cl.Count = 2
    ReDim cl.Item(1)

    cl.ExtractDataOfSelectedItemOnly = False
    cl.IsEndOfBranch = True
    cl.CurrentlySelectedItemIndex = -1
    cl.ParentName = "Netsh routing AutoDHCP Add Exclusion"

    '*****************************************************************************************
    Dim ipaddress As New MyCommandItem

    ipaddress.Index = 0
    ipaddress.DisplayName = "IP Address"
    ipaddress.Switch = "exclusion="
    ipaddress.InputControlType = InputControlTypeEnum.TextBox
    ipaddress.AutoQuote = True
    ipaddress.IsRequired = True
    ipaddress.ConcatenateTextValueToPrevText = True
    ipaddress.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    ' Positions 7 and 8 continue on from the Exclusion command word at 6.
    ipaddress.SyntaxPosition = 7
    cl.Item(0) = ipaddress

    '*****************************************************************************************
    Dim help As New MyCommandItem

    help.Index = 1
    help.DisplayName = "Help"
    help.Switch = "/?"
    help.ExecuteOnDBLClick = True
    help.PermanentBgColor = globalHelpItemBackgroundColoR_
    help.IsHelpItem = True
    help.SyntaxPosition = 8
    cl.Item(1) = help

    InitializeNetshRoutingIPAutoDHCPAddExclusionData = cl

End Function

End Module
