''' <summary>
''' Builds two items for querying device status: a free-text device name and a /status check box.
''' They are appended with indexes 0 and 1, and their consecutive syntax positions come from a local
''' copy of globalNextSyntaxPosition_.
''' </summary>
Module Mode_DeviceStatus
    Function InitializeModeDeviceStatusData() As MyCommandItemCollection
        Dim commandItems As MyCommandItemCollection
        commandItems.ExtractDataOfSelectedItemOnly = False
        commandItems.IsEndOfBranch = True
        commandItems.CurrentlySelectedItemIndex = -1

        Dim l As Integer = -1
        ' The shared counter moves by one only. If it becomes G here, the two items get positions
        ' G + 1 and G + 2.
        globalNextSyntaxPosition_ += 1

        Dim tempSyntaxPosition As Integer = globalNextSyntaxPosition_
        Dim modeDeviceStatusItem1 As MyCommandItem = InitializeMyCommandItem()
        l += 1
        tempSyntaxPosition += 1
        modeDeviceStatusItem1.Index = l
        modeDeviceStatusItem1.DisplayName = "device"
        ' No Switch is set, so this item carries only a typed value, unlike the /status item that
        ' follows.
        modeDeviceStatusItem1.InputControlType = InputControlTypeEnum.TextBox
        modeDeviceStatusItem1.AutoQuote = True
        modeDeviceStatusItem1.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        modeDeviceStatusItem1.SyntaxPosition = tempSyntaxPosition

        ReDim Preserve commandItems.Item(l)
        commandItems.Item(l) = modeDeviceStatusItem1

        Dim modeDeviceStatusItem2 As MyCommandItem = InitializeMyCommandItem()
        l += 1
        tempSyntaxPosition += 1
        modeDeviceStatusItem2.Index = l
        modeDeviceStatusItem2.DisplayName = "show status of redirected parallel printers"
        modeDeviceStatusItem2.Switch = "/status"
        modeDeviceStatusItem2.InputControlType = InputControlTypeEnum.CheckBox
        modeDeviceStatusItem2.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        modeDeviceStatusItem2.SyntaxPosition = tempSyntaxPosition

        ReDim Preserve commandItems.Item(l)
        commandItems.Item(l) = modeDeviceStatusItem2

        commandItems.Count = l + 1
        Return commandItems
    End Function
End Module
