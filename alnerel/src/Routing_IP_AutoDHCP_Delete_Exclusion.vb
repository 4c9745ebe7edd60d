''' <summary>
''' Builds the end-of-branch parameter list for deleting an AutoDHCP exclusion, set up field for
''' field like the Add Exclusion list: a required, auto-quoted exclusion= IP address text box at
''' position 7 and a /? Help item at 8.
''' </summary>
Module Routing_IP_AutoDHCP_Delete_Exclusion

Public Function InitializeNetshRoutingIPAutoDHCPDeleteExclusionData() As MyCommandItemCollection

    Dim cl As New MyCommandItemCollection

    cl.Count = 2
    ' Upper bound 1 gives the two slots that Count 2 declares, whichever of the two lines runs
    ' first.
    ReDim cl.Item(1)

    cl.ExtractDataOfSelectedItemOnly = False
    cl.IsEndOfBranch = True
    cl.CurrentlySelectedItemIndex = -1
    cl.ParentName = "Netsh routing AutoDHCP Delete Exclusion"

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
    ipaddress.SyntaxPosition = 7
    cl.Item(0) = ipaddress

    '*****************************************************************************************
    Dim help As New MyCommandItem

    help.Index = 1
    help.DisplayName = "Help"
    help.Switch = "/?"
    help.ExecuteOnDBLClick = True
    ' Help takes the shared help colour and the IsHelpItem flag, which set it apart from the
    ' address field coloured with item group 1.
    help.PermanentBgColor = globalHelpItemBackgroundColoR_
    help.IsHelpItem = True
    help.SyntaxPosition = 8
    cl.Item(1) = help

    InitializeNetshRoutingIPAutoDHCPDeleteExclusionData = cl

End Function

End Module
