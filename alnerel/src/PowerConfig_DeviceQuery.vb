''' <summary>
''' Builds the option list for the power-configuration device query as a new collection, returned
''' through the function's own return variable rather than written into a shared tree. One combo-box
''' item is started from InitializeMyCommandItem and given twelve query flags. It is then appended
''' with ReDim Preserve, and Count is derived from the final declarator index. The caller places the
''' returned collection under its parent node.
''' </summary>
Module PowerConfig_DeviceQuery
    ''' <summary>
    ''' One required combo of query flags, at Index 0 and position 3.
    ''' </summary>
    Public Function InitializePowerConfigDeviceQueryData() As MyCommandItemCollection
        ' These flags are set before any item is added. A CurrentlySelectedItemIndex of -1 means
        ' no option starts selected, and IsEndOfBranch makes this list the last level of its
        ' branch.
        InitializePowerConfigDeviceQueryData.ExtractDataOfSelectedItemOnly = False : InitializePowerConfigDeviceQueryData.IsEndOfBranch = True : InitializePowerConfigDeviceQueryData.CurrentlySelectedItemIndex = -1

        ' DeclaratorIndex always holds the last filled slot, and it also sizes the array and Count
        ' below.
        Dim DeclaratorIndex As Integer = -1
        Dim ItemSyntaxDisplayOrder As Integer = 2
        Dim m As MyCommandItem 'ItemComboBox 
        ' The item starts from the InitializeMyCommandItem defaults, so any field not set below
        ' keeps its default.
        m = InitializeMyCommandItem()
        ' Both counters advance together, so Index and SyntaxPosition stay in step: -1 becomes 0
        ' and 2 becomes 3.
        DeclaratorIndex += 1 : ItemSyntaxDisplayOrder += 1

        m.Index = DeclaratorIndex
        m.DisplayName = "Query Flag"
        m.IsRequired = True
        m.InputControlType = InputControlTypeEnum.ComboBox
        ' 12 entries need upper bound 11. Raise both together when adding a flag.
        m.ComboBoxItems.Count = 12
        ReDim m.ComboBoxItems.Item(11)
        ' Each line pairs a display text with its flag. These flags have no leading dash, unlike
        ' the setting names in the change-setting list.
        m.ComboBoxItems.Item(0).DisplayName = "Return all devices that support waking the system from a light sleep state." : m.ComboBoxItems.Item(0).Switch = "wake_from_S1_supported"
        m.ComboBoxItems.Item(1).DisplayName = "Return all devices that support waking the system from a deeper sleep state." : m.ComboBoxItems.Item(1).Switch = "wake_from_S2_supported"
        m.ComboBoxItems.Item(2).DisplayName = "Return all devices that support waking the system from the deepest sleep state." : m.ComboBoxItems.Item(2).Switch = "wake_from_S3_supported"
        m.ComboBoxItems.Item(3).DisplayName = "Return all devices that support waking the system from any sleep state." : m.ComboBoxItems.Item(3).Switch = "wake_from_any"
        m.ComboBoxItems.Item(4).DisplayName = "List devices supporting light sleep." : m.ComboBoxItems.Item(4).Switch = "S1_supported"
        m.ComboBoxItems.Item(5).DisplayName = "List devices supporting deeper sleep." : m.ComboBoxItems.Item(5).Switch = "S2_supported"
        m.ComboBoxItems.Item(6).DisplayName = "List devices supporting deepest sleep." : m.ComboBoxItems.Item(6).Switch = "S3_supported"
        m.ComboBoxItems.Item(7).DisplayName = "List devices supporting hibernation." : m.ComboBoxItems.Item(7).Switch = "S4_supported"
        m.ComboBoxItems.Item(8).DisplayName = "List devices that are user-configurable to wake the system from a sleep state." : m.ComboBoxItems.Item(8).Switch = "wake_programmable"
        m.ComboBoxItems.Item(9).DisplayName = "List devices that are currently configured to wake the system from any sleep state." : m.ComboBoxItems.Item(9).Switch = "wake_armed"
        ' Slots 10 and 11 both list every device, and 11 is the verbose form.
        m.ComboBoxItems.Item(10).DisplayName = "Return all devices present in the system." : m.ComboBoxItems.Item(10).Switch = "all_devices"
        m.ComboBoxItems.Item(11).DisplayName = "Return verbose list of devices." : m.ComboBoxItems.Item(11).Switch = "all_devices_verbose"
        m.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        m.SyntaxPosition = ItemSyntaxDisplayOrder
        ' ReDim Preserve grows the array to DeclaratorIndex + 1 slots and keeps any earlier items,
        ' then m is stored in the new last slot, which is slot 0 here.
        ReDim Preserve InitializePowerConfigDeviceQueryData.Item(DeclaratorIndex) : InitializePowerConfigDeviceQueryData.Item(DeclaratorIndex) = m
        ' One entry, Count 1.
        InitializePowerConfigDeviceQueryData.Count = DeclaratorIndex + 1


    End Function
End Module
