''' <summary>
''' Builds and returns a standalone list of three command items for the netsh dhcp server set
''' NAPDefFail command: a target server text box, a required combo box offering fullaccess, drop and
''' restrictedaccess, and a help item. One counter gives each item its index and array slot. A
''' second counter, starting at 7, supplies the syntax positions of the items that follow the target
''' server.
''' </summary>
Module DHCP_Server_Server_Set_NAPDefFail

    ' ***********************************************************************
    '  Module:  DHCP_Server_Server_Set_NAPDefFail
    '  Purpose: Initializes netsh dhcp server server set NAPDefFail command structure data
    ' ***********************************************************************
    Public Function InitializeNetshDHCPServerServerSetNAPDefFailData() As MyCommandItemCollection
        Dim aCommand As MyCommandItem = Nothing
        Dim aCollection As New MyCommandItemCollection
        aCollection.ExtractDataOfSelectedItemOnly = False
        aCollection.IsEndOfBranch = True
        ' -1 is below every valid slot index, so the new list starts with no item selected.
        aCollection.CurrentlySelectedItemIndex = -1
        ' Starting at -1 means the first increment yields slot 0, keeping Index and the array slot
        ' equal for every item.
        Dim aCounter As Integer = -1
        ' Traced: the target server step raises this to 8 but takes the fixed position 4 instead,
        ' so state gets 9 and help gets 10.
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
        ' Fixed at 4 rather than taken from aSyntaxPositionCounter, which places the server ahead
        ' of every other item in the built command.
        aCommand.SyntaxPosition = 4
        ' Preserve grows the array by one slot while keeping the items already stored; a plain
        ' ReDim would drop them.
        ReDim Preserve aCollection.Item(aCounter)
        aCollection.Item(aCounter) = aCommand

        ' state
        aCommand = InitializeMyCommandItem()
        aCounter = aCounter + 1
        aSyntaxPositionCounter = aSyntaxPositionCounter + 1
        aCommand.Index = aCounter
        aCommand.DisplayName = "state"
        aCommand.InputControlType = InputControlTypeEnum.TextAndComboBox ' Combo box
        aCommand.IsRequired = True
        aCommand.AutoQuote = True
        ' Called once with both flags True before the combo items are added; each item then takes
        ' its index from a (False, False) call, in the listed order.
        IncrementComboIndex(True, True)
        SetComboBoxData(aCommand.ComboBoxItems, "Fullaccess", "fullaccess", IncrementComboIndex(False, False))
        SetComboBoxData(aCommand.ComboBoxItems, "Drop", "drop", IncrementComboIndex(False, False))
        SetComboBoxData(aCommand.ComboBoxItems, "Restricted access", "restrictedaccess", IncrementComboIndex(False, False))
        aCommand.ForceTextValueColorToSwitchColor = True
        aCommand.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aCommand.SyntaxPosition = aSyntaxPositionCounter
        ReDim Preserve aCollection.Item(aCounter)
        aCollection.Item(aCounter) = aCommand

        ' help
        Dim aHelpCommand As New MyCommandItem
        ' Created with New instead of InitializeMyCommandItem, so apart from the type's defaults
        ' it carries only the properties set below.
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

        ' Count is 3 here, because aCounter ended at 2 after the help item.
        InitializeNetshDHCPServerServerSetNAPDefFailData = aCollection
    End Function

End Module
