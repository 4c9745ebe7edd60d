''' <summary>
''' Builds the end-of-branch parameter list for Set Global. It holds four fields: scope network,
''' scope mask and lease time as auto-quoted text boxes, and log level as a four-choice combo box,
''' followed by Help. The fields take syntax positions 7 to 10 in array order and Help takes 11.
''' </summary>
Module Routing_IP_AutoDHCP_Set_Global

Public Function InitializeNetshRoutingIPAutoDHCPSetGlobalData() As MyCommandItemCollection

    Dim cl As New MyCommandItemCollection

    ' Upper bound 4 gives five slots, 0 to 4, matching Count 5, and each field's Index equals its
    ' slot.
    cl.Count = 5
    ReDim cl.Item(4)

    cl.ExtractDataOfSelectedItemOnly = False
    cl.IsEndOfBranch = True
    cl.CurrentlySelectedItemIndex = -1
    cl.ParentName = "Netsh routing IP AutoDHCP Set Global"

    '*****************************************************************************************
    Dim scopenetwork As New MyCommandItem

    scopenetwork.Index = 0
    scopenetwork.DisplayName = "Scope Network"
    ' None of the four fields here sets IsRequired, unlike the address field in the exclusion
    ' lists.
    scopenetwork.Switch = "scopenetwork="
    scopenetwork.InputControlType = InputControlTypeEnum.TextBox
    scopenetwork.AutoQuote = True
    scopenetwork.ConcatenateTextValueToPrevText = True
    scopenetwork.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    scopenetwork.SyntaxPosition = 7
    cl.Item(0) = scopenetwork

    '*****************************************************************************************
    Dim scopemask As New MyCommandItem

    scopemask.Index = 1
    scopemask.DisplayName = "Scope Mask"
    scopemask.Switch = "scopemask="
    scopemask.InputControlType = InputControlTypeEnum.TextBox
    scopemask.AutoQuote = True
    scopemask.ConcatenateTextValueToPrevText = True
    scopemask.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    scopemask.SyntaxPosition = 8
    cl.Item(1) = scopemask

    '*****************************************************************************************
    Dim leasetime As New MyCommandItem

    leasetime.Index = 2
    leasetime.DisplayName = "Lease Time"
    leasetime.Switch = "leasetime="
    leasetime.InputControlType = InputControlTypeEnum.TextBox
    leasetime.AutoQuote = True
    leasetime.ConcatenateTextValueToPrevText = True
    leasetime.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    leasetime.SyntaxPosition = 9
    cl.Item(2) = leasetime

    '*****************************************************************************************
    Dim loglevel As New MyCommandItem

    loglevel.Index = 3
    loglevel.DisplayName = "Logging level"
    loglevel.Switch = "loglevel="
    ' Log level is a combo box, so its value is picked from the fixed list below rather than
    ' typed.
    loglevel.InputControlType = InputControlTypeEnum.ComboBox
    loglevel.AutoQuote = True

    ' The combo list is sized like the collection: Count 4 with upper bound 3 for slots 0 to 3.
    loglevel.ComboBoxItems.Count = 4
    ReDim loglevel.ComboBoxItems.Item(3)

    ' Each choice pairs a capitalised label with a lower-case switch value; Warn, for example,
    ' pairs with warn.
    loglevel.ComboBoxItems.Item(0).DisplayName = "None"
    loglevel.ComboBoxItems.Item(0).Switch = "none"

    loglevel.ComboBoxItems.Item(1).DisplayName = "Error"
    loglevel.ComboBoxItems.Item(1).Switch = "error"

    loglevel.ComboBoxItems.Item(2).DisplayName = "Warn"
    loglevel.ComboBoxItems.Item(2).Switch = "warn"

    loglevel.ComboBoxItems.Item(3).DisplayName = "Info"
    loglevel.ComboBoxItems.Item(3).Switch = "info"

    loglevel.ConcatenateTextValueToPrevText = True
    loglevel.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    loglevel.SyntaxPosition = 10
    cl.Item(3) = loglevel
    
    '*****************************************************************************************
    Dim help As New MyCommandItem

    help.Index = 4
    help.DisplayName = "Help"
    help.Switch = "/?"
    help.ExecuteOnDBLClick = True
    help.PermanentBgColor = globalHelpItemBackgroundColoR_
    help.IsHelpItem = True
    ' Help comes last at position 11, one past the log level at 10.
    help.SyntaxPosition = 11
    cl.Item(4) = help

    InitializeNetshRoutingIPAutoDHCPSetGlobalData = cl

End Function

End Module
