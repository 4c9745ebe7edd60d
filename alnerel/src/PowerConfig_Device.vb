''' <summary>
''' Builds a menu of three device actions: disable wake, enable wake and query. Each entry holds a
''' SubCommandsCollection that is produced by calling another module's builder. Unlike the leaf
''' lists, each array slot here is filled field by field rather than copied from
''' InitializeMyCommandItem().
''' </summary>
Module PowerConfig_Device
    Public Function InitializePowerConfigDeviceData() As MyCommandItemCollection
        ' ExtractDataOfSelectedItemOnly is True here, and IsEndOfBranch is left unset. This
        ' differs from the child lists, which set False and True respectively.
        InitializePowerConfigDeviceData.ExtractDataOfSelectedItemOnly = True : InitializePowerConfigDeviceData.CurrentlySelectedItemIndex = -1
        Dim DeclaratorIndex As Integer = -1
        ' This counter is never incremented, so all three actions share SyntaxPosition 2.
        Dim ItemSyntaxDisplayOrder As Integer = 2
        DeclaratorIndex += 1
        ' The slot is created by ReDim Preserve and its fields are then written directly. The
        ' sub-list comes from the disable-wake builder.
        ReDim Preserve InitializePowerConfigDeviceData.Item(DeclaratorIndex) : InitializePowerConfigDeviceData.Item(DeclaratorIndex).DisplayName = "Disable wake" : InitializePowerConfigDeviceData.Item(DeclaratorIndex).Description = "Disable a device from waking the system from a sleep state" : InitializePowerConfigDeviceData.Item(DeclaratorIndex).SyntaxPosition = ItemSyntaxDisplayOrder : InitializePowerConfigDeviceData.Item(DeclaratorIndex).Switch = "-devicedisablewake" : InitializePowerConfigDeviceData.Item(DeclaratorIndex).Index = DeclaratorIndex : InitializePowerConfigDeviceData.Item(DeclaratorIndex).SubCommandsCollection = PowerConfig_Device_DisableWake.InitializePowerConfigDeviceDisableWakeData()
        DeclaratorIndex += 1
        ' Enable wake calls the same disable-wake builder as the entry above, so both actions
        ' present the same Device Name field.
        ReDim Preserve InitializePowerConfigDeviceData.Item(DeclaratorIndex) : InitializePowerConfigDeviceData.Item(DeclaratorIndex).DisplayName = "Enable wake" : InitializePowerConfigDeviceData.Item(DeclaratorIndex).Description = "Enable a device to wake the system from a sleep state" : InitializePowerConfigDeviceData.Item(DeclaratorIndex).SyntaxPosition = ItemSyntaxDisplayOrder : InitializePowerConfigDeviceData.Item(DeclaratorIndex).Switch = "-deviceenablewake" : InitializePowerConfigDeviceData.Item(DeclaratorIndex).Index = DeclaratorIndex : InitializePowerConfigDeviceData.Item(DeclaratorIndex).SubCommandsCollection = PowerConfig_Device_DisableWake.InitializePowerConfigDeviceDisableWakeData()
        DeclaratorIndex += 1
        ReDim Preserve InitializePowerConfigDeviceData.Item(DeclaratorIndex) : InitializePowerConfigDeviceData.Item(DeclaratorIndex).DisplayName = "Query" : InitializePowerConfigDeviceData.Item(DeclaratorIndex).Description = "Return a list of devices that meet the specified criteria" : InitializePowerConfigDeviceData.Item(DeclaratorIndex).SyntaxPosition = ItemSyntaxDisplayOrder : InitializePowerConfigDeviceData.Item(DeclaratorIndex).Switch = "-devicequery" : InitializePowerConfigDeviceData.Item(DeclaratorIndex).Index = DeclaratorIndex : InitializePowerConfigDeviceData.Item(DeclaratorIndex).SubCommandsCollection = PowerConfig_DeviceQuery.InitializePowerConfigDeviceQueryData()
        ' Three actions give a Count of 3.
        InitializePowerConfigDeviceData.Count = DeclaratorIndex + 1
    End Function
End Module
