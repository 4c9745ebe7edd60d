''' <summary>
''' Builds the security option list, five items in all. It has a memory pressure protection combo,
''' two text box items for the start port and the number of ports, a profiles combo, and Help last.
''' Items are built one after another from InitializeMyCommandItem, stored at ItemIndex and given
''' consecutive syntax positions starting at 6. Both combos are filled through SetComboBoxData with
''' enabled, disabled and default. The collection marks the end of its branch, and
''' ExtractDataOfSelectedItemOnly is off.
''' </summary>
Module Interface_TCP_Set_Security
    Public Function InitializeNetshInterfaceTCPSetSecurityData() As MyCommandItemCollection
        Dim InterfaceTcpSetSecurityData As New MyCommandItemCollection
        InterfaceTcpSetSecurityData.ExtractDataOfSelectedItemOnly = False
        InterfaceTcpSetSecurityData.IsEndOfBranch = True
        InterfaceTcpSetSecurityData.CurrentlySelectedItemIndex = -1

        Dim TempItem As New MyCommandItem

        Dim ItemIndex As Integer = -1
        ' The positions come out as mpp 6, startport 7, numberofports 8, profiles 9 and Help 10,
        ' with indexes 0 to 4.
        Dim SyntaxPosition As Integer = 5

        ' Get 1st Possible Global Item
        TempItem = InitializeMyCommandItem()

        ItemIndex += 1
        SyntaxPosition += 1

        TempItem.Index = ItemIndex
        TempItem.DisplayName = "memory pressure protection"
        TempItem.Switch = "mpp="
        TempItem.InputControlType = InputControlTypeEnum.ComboBox
        TempItem.AutoQuote = True

        ' IncrementComboIndex(True, True) comes before the first SetComboBoxData call, as in the
        ' other combo blocks in this document.
        IncrementComboIndex(True, True)
        ' Possible Values

        SetComboBoxData(TempItem.ComboBoxItems, "Enabled", "enabled", IncrementComboIndex(False, False))
        SetComboBoxData(TempItem.ComboBoxItems, "Disabled", "disabled", IncrementComboIndex(False, False))
        SetComboBoxData(TempItem.ComboBoxItems, "Default", "default", IncrementComboIndex(False, False))

        TempItem.ConcatenateTextValueToPrevText = True
        TempItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempItem.SyntaxPosition = SyntaxPosition

        ' ReDim Preserve keeps earlier slots while adding one, so items must be appended in index
        ' order.
        ReDim Preserve InterfaceTcpSetSecurityData.Item(ItemIndex)
        InterfaceTcpSetSecurityData.Item(ItemIndex) = TempItem

        ' Get Possible Global Item
        TempItem = InitializeMyCommandItem()

        ItemIndex += 1
        SyntaxPosition += 1

        TempItem.Index = ItemIndex
        TempItem.DisplayName = "start port"
        TempItem.Switch = "startport="
        ' The start port item has no combo list. It uses a TextBox with AutoQuote on, so no
        ' IncrementComboIndex call is made here.
        TempItem.InputControlType = InputControlTypeEnum.TextBox
        TempItem.AutoQuote = True

        TempItem.ConcatenateTextValueToPrevText = True
        TempItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempItem.SyntaxPosition = SyntaxPosition

        ReDim Preserve InterfaceTcpSetSecurityData.Item(ItemIndex)
        InterfaceTcpSetSecurityData.Item(ItemIndex) = TempItem

        ' Get Possible Global Item
        TempItem = InitializeMyCommandItem()

        ItemIndex += 1
        SyntaxPosition += 1

        TempItem.Index = ItemIndex
        TempItem.DisplayName = "number of ports"
        TempItem.Switch = "numberofports="
        ' The number of ports item follows the same text box pattern as start port, at index 2 and
        ' position 8.
        TempItem.InputControlType = InputControlTypeEnum.TextBox
        TempItem.AutoQuote = True

        TempItem.ConcatenateTextValueToPrevText = True
        TempItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempItem.SyntaxPosition = SyntaxPosition

        ReDim Preserve InterfaceTcpSetSecurityData.Item(ItemIndex)
        InterfaceTcpSetSecurityData.Item(ItemIndex) = TempItem

        ' Get Possible Global Item
        TempItem = InitializeMyCommandItem()

        ItemIndex += 1
        SyntaxPosition += 1

        TempItem.Index = ItemIndex
        TempItem.DisplayName = "profile usage for memory"
        TempItem.Switch = "profiles="
        TempItem.InputControlType = InputControlTypeEnum.ComboBox
        TempItem.AutoQuote = True

        ' IncrementComboIndex(True, True) is called again here before the profiles values, just as
        ' it was before the first combo's values.
        IncrementComboIndex(True, True)
        ' Possible Values

        SetComboBoxData(TempItem.ComboBoxItems, "Enabled", "enabled", IncrementComboIndex(False, False))
        SetComboBoxData(TempItem.ComboBoxItems, "Disabled", "disabled", IncrementComboIndex(False, False))
        SetComboBoxData(TempItem.ComboBoxItems, "Default", "default", IncrementComboIndex(False, False))

        TempItem.ConcatenateTextValueToPrevText = True
        TempItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempItem.SyntaxPosition = SyntaxPosition

        ReDim Preserve InterfaceTcpSetSecurityData.Item(ItemIndex)
        InterfaceTcpSetSecurityData.Item(ItemIndex) = TempItem

        Dim HelpSwitch As New MyCommandItem


        ' Help is index 4 at position 10, built with New like the Help items in the other set
        ' lists.
        ItemIndex += 1
        SyntaxPosition += 1
        HelpSwitch.Index = ItemIndex
        HelpSwitch.DisplayName = "Help"
        HelpSwitch.Switch = "?"
        HelpSwitch.ExecuteOnDBLClick = True
        HelpSwitch.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpSwitch.IsHelpItem = True
        HelpSwitch.SyntaxPosition = SyntaxPosition
        ReDim Preserve InterfaceTcpSetSecurityData.Item(ItemIndex)
        InterfaceTcpSetSecurityData.Item(ItemIndex) = HelpSwitch

        ' Slots 0 to 4 are filled, so Count is 4 + 1 = 5.
        InterfaceTcpSetSecurityData.Count = ItemIndex + 1
        Return InterfaceTcpSetSecurityData
    End Function
End Module
