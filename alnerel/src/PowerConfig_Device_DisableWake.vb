''' <summary>
''' Builds a one-entry option list holding a required, auto-quoted Device Name text box. Both wake
''' entries in the device menu use this list as their sub-commands.
''' </summary>
Module PowerConfig_Device_DisableWake
    Public Function InitializePowerConfigDeviceDisableWakeData() As MyCommandItemCollection
        InitializePowerConfigDeviceDisableWakeData.ExtractDataOfSelectedItemOnly = False : InitializePowerConfigDeviceDisableWakeData.IsEndOfBranch = True : InitializePowerConfigDeviceDisableWakeData.CurrentlySelectedItemIndex = -1

        Dim DeclaratorIndex As Integer = -1
        Dim ItemSyntaxDisplayOrder As Integer = 2
        Dim m As MyCommandItem
        '--------------------------------------------------------------------------------------
        'device Name 
        '--------------------------------------------------------------------------------------
        m = InitializeMyCommandItem()
        ' The counters move from -1 and 2 to index 0 and SyntaxPosition 3.
        DeclaratorIndex += 1 : ItemSyntaxDisplayOrder += 1

        m.Index = DeclaratorIndex
        m.DisplayName = "Device Name"
        m.InputControlType = InputControlTypeEnum.TextBox
        m.AutoQuote = True
        m.IsRequired = True
        m.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        m.SyntaxPosition = ItemSyntaxDisplayOrder
        ReDim Preserve InitializePowerConfigDeviceDisableWakeData.Item(DeclaratorIndex) : InitializePowerConfigDeviceDisableWakeData.Item(DeclaratorIndex) = m
        ' Count is 1 because only index 0 is filled.
        InitializePowerConfigDeviceDisableWakeData.Count = DeclaratorIndex + 1
    End Function
End Module
