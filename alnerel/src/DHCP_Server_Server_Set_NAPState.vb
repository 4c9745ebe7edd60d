''' <summary>
''' Builds and returns a standalone list of three command items for the netsh dhcp server set
''' NAPState command: a target server text box, a required on/off combo box, and a help item. A
''' counter starting at -1 assigns each item's index and array slot. A second counter starting at 7
''' gives syntax positions to the items placed after the fixed-position target server.
''' </summary>
Module DHCP_Server_Server_Set_NAPState

    ' ***********************************************************************
    '  Module:  DHCP_Server_Server_Set_NAPState
    '  Purpose: Initializes netsh dhcp server server set NAPState command structure data
    ' ***********************************************************************
    Public Function InitializeNetshDHCPServerServerSetNAPStateData() As MyCommandItemCollection
        Dim aCommand As MyCommandItem = Nothing
        Dim aCollection As New MyCommandItemCollection
        aCollection.ExtractDataOfSelectedItemOnly = False
        aCollection.IsEndOfBranch = True
        ' -1 is outside every slot index, so nothing is selected when the list is first shown.
        aCollection.CurrentlySelectedItemIndex = -1
        Dim aCounter As Integer = -1
        ' Traced: 8 after the target server, which ignores it and uses 4, then 9 for option and 10
        ' for help.
        Dim aSyntaxPositionCounter As Integer = 7   ' Note: This is initalized to 7 (It starts from 7)

        ' Target server
        aCommand = InitializeMyCommandItem()
        aCounter = aCounter + 1
        aSyntaxPositionCounter = aSyntaxPositionCounter + 1
        aCommand.Index = aCounter
        aCommand.DisplayName = "target server"
        aCommand.SharedValuesGroupIndex = 9
        aCommand.InputControlType = InputControlTypeEnum.TextBox
        aCommand.AutoQuote = True
        aCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aCommand.SyntaxPosition = 4
        ' Preserve keeps the earlier items while the array grows to aCounter + 1 slots.
        ReDim Preserve aCollection.Item(aCounter)
        aCollection.Item(aCounter) = aCommand

        ' option
        aCommand = InitializeMyCommandItem()
        aCounter = aCounter + 1
        aSyntaxPositionCounter = aSyntaxPositionCounter + 1
        aCommand.Index = aCounter
        aCommand.DisplayName = "option"
        aCommand.InputControlType = InputControlTypeEnum.TextAndComboBox ' Combo box
        aCommand.IsRequired = True
        aCommand.AutoQuote = True
        ' Precedes the two item calls; On and Off then take their indices from the (False, False)
        ' calls in that order.
        IncrementComboIndex(True, True)
        SetComboBoxData(aCommand.ComboBoxItems, "On", "on", IncrementComboIndex(False, False))
        SetComboBoxData(aCommand.ComboBoxItems, "Off", "off", IncrementComboIndex(False, False))
        ' Set together with IsRequired and the combo choices.
        aCommand.ForceTextValueColorToSwitchColor = True
        aCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aCommand.SyntaxPosition = aSyntaxPositionCounter
        ReDim Preserve aCollection.Item(aCounter)
        aCollection.Item(aCounter) = aCommand

        ' help
        Dim aHelpCommand As New MyCommandItem
        ' Built with New rather than InitializeMyCommandItem, so only the properties below differ
        ' from the type's defaults.
        aCounter = aCounter + 1
        aSyntaxPositionCounter = aSyntaxPositionCounter + 1
        aHelpCommand.Index = aCounter
        aHelpCommand.DisplayName = "Help"
        aHelpCommand.Switch = "?"
        aHelpCommand.ExecuteOnDBLClick = True
        aHelpCommand.PermanentBgColor = globalHelpItemBackgroundColoR_
        aHelpCommand.IsHelpItem = True
        aHelpCommand.SyntaxPosition = aSyntaxPositionCounter
        ReDim Preserve aCollection.Item(aCounter)
        aCollection.Item(aCounter) = aHelpCommand

        ' set count
        aCollection.Count = aCounter + 1 '  starts at zero

        ' Count was set to 3, since aCounter finished at 2.
        InitializeNetshDHCPServerServerSetNAPStateData = aCollection
    End Function

End Module
