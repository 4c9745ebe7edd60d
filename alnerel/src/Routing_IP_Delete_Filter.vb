''' <summary>
''' Builds the end-of-branch parameter list for deleting an IP filter, at syntax positions 6 through
''' 17. It holds an interface name, a filter type, source and destination address and mask, a
''' protocol, source and destination ports, type and code, and Help. The fields fall into four
''' colour groups: name and filter type in group 1, the four address and mask fields in group 2,
''' protocol in group 3, and ports, type and code in group 4. The first seven fields are required,
''' while the ports, type and code are not.
''' </summary>
Module Routing_IP_Delete_Filter

Public Function InitializeNetshRoutingIPDeleteFilterData() As MyCommandItemCollection

    Dim cl As New MyCommandItemCollection
    cl.Count = 12

    ' Count 12 and upper bound 11 give slots 0 to 11, one per field below, and each field's Index
    ' matches its slot.
    ReDim cl.Item(11)

    cl.ExtractDataOfSelectedItemOnly = False
    cl.IsEndOfBranch = True
    cl.CurrentlySelectedItemIndex = -1

    '*****************************************************************************************
    Dim int As New MyCommandItem

    int.Index = 0
    int.DisplayName = "Interface Name"
    int.Switch = "name="
    ' Group index 43 matches the interface-name fields of the AutoDHCP Set Interface and Show
    ' Interface lists.
    int.SharedValuesGroupIndex = 43
    int.ConcatenateTextValueToPrevText = True
    int.InputControlType = InputControlTypeEnum.TextBox
    int.BrowseDialogType = BrowseDialogTypeStruct.NicName
    int.AutoQuote = True
    int.IsRequired = True
    int.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    ' Positions here start at 6, whereas the AutoDHCP parameter lists start at 7.
    int.SyntaxPosition = 6
    cl.Item(0) = int

    '*****************************************************************************************
    Dim filtertype As New MyCommandItem

    filtertype.Index = 1
    filtertype.DisplayName = "Filter Type"
    filtertype.Switch = "filtertype="
    ' Filter type and protocol do not set AutoQuote, while every text box in this list does.
    filtertype.InputControlType = InputControlTypeEnum.ComboBox
    ' The choices are filled in place through a With block, where ReDim .Item(2) gives three slots
    ' to match Count 3.
    With filtertype.ComboBoxItems
        ReDim .Item(2)
        .Count = 3
        .Item(0).DisplayName = "Dial-up"
        ' Labels differ from switch values here: Dial-up pairs with DIAL, Input with INPUT and
        ' Output with OUTPUT, all in upper case, unlike the log-level choices in Set Global.
        .Item(0).Switch = "DIAL"
        .Item(1).DisplayName = "Input"
        .Item(1).Switch = "INPUT"
        .Item(2).DisplayName = "Output"
        .Item(2).Switch = "OUTPUT"
    End With
    filtertype.ConcatenateTextValueToPrevText = True
    filtertype.IsRequired = True
    filtertype.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
    filtertype.SyntaxPosition = 7
    cl.Item(1) = filtertype

    '*****************************************************************************************
    Dim srcaddr As New MyCommandItem

    srcaddr.Index = 2
    srcaddr.DisplayName = "Source Address"
    srcaddr.Switch = "srcaddr="
    srcaddr.InputControlType = InputControlTypeEnum.TextBox
    srcaddr.AutoQuote = True
    srcaddr.ConcatenateTextValueToPrevText = True
    srcaddr.IsRequired = True
    srcaddr.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
    ' Addresses and masks come in pairs, address before mask, at positions 8 to 11.
    srcaddr.SyntaxPosition = 8
    cl.Item(2) = srcaddr

    '*****************************************************************************************
    Dim srcmask As New MyCommandItem
    
    srcmask.Index = 3
    srcmask.DisplayName = "Source Mask"
    srcmask.Switch = "srcmask="
    srcmask.InputControlType = InputControlTypeEnum.TextBox
    srcmask.AutoQuote = True
    srcmask.ConcatenateTextValueToPrevText = True
    srcmask.IsRequired = True
    srcmask.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
    srcmask.SyntaxPosition = 9
    cl.Item(3) = srcmask

    '*****************************************************************************************
    Dim dstaddr As New MyCommandItem
    
    dstaddr.Index = 4
    dstaddr.DisplayName = "Destination Address"
    dstaddr.Switch = "dstaddr="
    dstaddr.InputControlType = InputControlTypeEnum.TextBox
    dstaddr.AutoQuote = True
    dstaddr.ConcatenateTextValueToPrevText = True
    dstaddr.IsRequired = True
    dstaddr.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
    dstaddr.SyntaxPosition = 10
    cl.Item(4) = dstaddr

    '*****************************************************************************************
    Dim dstmask As New MyCommandItem
    
    dstmask.Index = 5
    dstmask.DisplayName = "Destination Mask"
    dstmask.Switch = "dstmask="
    dstmask.InputControlType = InputControlTypeEnum.TextBox
    dstmask.AutoQuote = True
    dstmask.ConcatenateTextValueToPrevText = True
    dstmask.IsRequired = True
    dstmask.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
    dstmask.SyntaxPosition = 11
    cl.Item(5) = dstmask

    '*****************************************************************************************
    Dim protocol As New MyCommandItem

    protocol.Index = 6
    protocol.DisplayName = "Protocol"
    protocol.Switch = "proto="
    protocol.InputControlType = InputControlTypeEnum.ComboBox
    With protocol.ComboBoxItems
        ' ReDim .Item(4) gives five slots for the five protocols, matching Count 5.
        ReDim .Item(4)
        .Count = 5
        ' Protocol labels equal their switch values except Any, which pairs with ANY.
        .Item(0).DisplayName = "Any"
        .Item(0).Switch = "ANY"
        .Item(1).DisplayName = "ICMP"
        .Item(1).Switch = "ICMP"
        .Item(2).DisplayName = "TCP"
        .Item(2).Switch = "TCP"
        .Item(3).DisplayName = "TCP-EST"
        .Item(3).Switch = "TCP-EST"
        .Item(4).DisplayName = "UDP"
        .Item(4).Switch = "UDP"
    End With
    protocol.IsRequired = True
    protocol.ConcatenateTextValueToPrevText = True
    protocol.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
    protocol.SyntaxPosition = 12
    cl.Item(6) = protocol

    '*****************************************************************************************
    Dim srcport As New MyCommandItem
    
    srcport.Index = 7
    srcport.DisplayName = "Source Port"
    srcport.Switch = "srcport="
    srcport.InputControlType = InputControlTypeEnum.TextBox
    srcport.AutoQuote = True
    srcport.ConcatenateTextValueToPrevText = True
    srcport.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
    ' The ports sit at positions 13 and 14, directly after protocol at 12.
    srcport.SyntaxPosition = 13
    cl.Item(7) = srcport

    '*****************************************************************************************
    Dim dstport As New MyCommandItem
    
    dstport.Index = 8
    dstport.DisplayName = "Destination Port"
    dstport.Switch = "dstport="
    dstport.InputControlType = InputControlTypeEnum.TextBox
    dstport.AutoQuote = True
    dstport.ConcatenateTextValueToPrevText = True
    dstport.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
    dstport.SyntaxPosition = 14
    cl.Item(8) = dstport

    '*****************************************************************************************
    Dim [type] As New MyCommandItem

    [type].Index = 9
    [type].DisplayName = "Type"
    [type].Switch = "type="
    [type].InputControlType = InputControlTypeEnum.TextBox
    [type].AutoQuote = True
    [type].ConcatenateTextValueToPrevText = True
    [type].PermanentBgColor = globalItemGroup_4_BackgroundColoR_
    [type].SyntaxPosition = 15
    cl.Item(9) = [type]

    '*****************************************************************************************
    Dim code As New MyCommandItem

    code.Index = 10
    code.DisplayName = "Code"
    code.Switch = "code="
    code.InputControlType = InputControlTypeEnum.TextBox
    code.AutoQuote = True
    code.ConcatenateTextValueToPrevText = True
    code.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
    code.SyntaxPosition = 16
    cl.Item(10) = code

    '*****************************************************************************************
    Dim help As New MyCommandItem

    ' Help is last at position 17, one past code at 16, and uses /? like the Set Global and Set
    ' Interface lists.
    help.Index = 11
    help.DisplayName = "Help"
    help.Switch = "/?"
    help.ExecuteOnDBLClick = True
    help.PermanentBgColor = globalHelpItemBackgroundColoR_
    help.IsHelpItem = True
    help.SyntaxPosition = 17
    cl.Item(11) = help

    ' As in the other builders, the collection is returned by assigning it to the function name.
    InitializeNetshRoutingIPDeleteFilterData = cl

End Function

End Module
