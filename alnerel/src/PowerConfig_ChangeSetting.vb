''' <summary>
''' Builds the option list for changing a single timeout setting. The first item is a required combo
''' box whose eight entries each pair a display label with the switch text for one monitor, disk,
''' standby or hibernate timeout, in AC and DC variants. The second item is a required Value text
''' box, and its dependency string points back to the combo box by its DisplayName. Items are
''' appended in order with ReDim Preserve, and Count is set last.
''' </summary>
Module PowerConfig_ChangeSetting
    Public Function InitializePowerConfigChangeSettingData() As MyCommandItemCollection
        InitializePowerConfigChangeSettingData.ExtractDataOfSelectedItemOnly = False : InitializePowerConfigChangeSettingData.IsEndOfBranch = True : InitializePowerConfigChangeSettingData.CurrentlySelectedItemIndex = -1
        Dim m As MyCommandItem
        Dim DeclaratorIndex As Integer = -1
        Dim ItemSyntaxDisplayOrder As Integer = 2
        '--------------------------------------------------------------------------------------
        '/setting switch
        '--------------------------------------------------------------------------------------
        m = InitializeMyCommandItem()
        ' The counters start at -1 and 2, so the combo box becomes index 0 with SyntaxPosition 3.
        DeclaratorIndex += 1 : ItemSyntaxDisplayOrder += 1

        m.Index = DeclaratorIndex
        m.DisplayName = "Setting"
        m.IsRequired = True
        m.InputControlType = InputControlTypeEnum.ComboBox
        ' Count and the ReDim bound must agree. ReDim Item(7) creates eight slots, indexes 0 to 7,
        ' which matches Count = 8. Adding a timeout means raising both numbers together.
        m.ComboBoxItems.Count = 8
        ReDim m.ComboBoxItems.Item(7)
        ' Each slot is filled in AC-then-DC pairs, so even indexes hold AC variants and odd
        ' indexes hold DC variants.
        m.ComboBoxItems.Item(0).DisplayName = "Monitor timeout AC"
        m.ComboBoxItems.Item(0).Switch = "-monitor-timeout-ac"
        m.ComboBoxItems.Item(1).DisplayName = "Monitor timeout DC"
        m.ComboBoxItems.Item(1).Switch = "-monitor-timeout-dc"
        m.ComboBoxItems.Item(2).DisplayName = "Disk timeout AC"
        m.ComboBoxItems.Item(2).Switch = "-disk-timeout-ac"
        m.ComboBoxItems.Item(3).DisplayName = "Disk timeout DC"
        m.ComboBoxItems.Item(3).Switch = "-disk-timeout-dc"
        m.ComboBoxItems.Item(4).DisplayName = "Standby timeout AC"
        m.ComboBoxItems.Item(4).Switch = "-standby-timeout-ac"
        m.ComboBoxItems.Item(5).DisplayName = "Standby timeout DC"
        m.ComboBoxItems.Item(5).Switch = "-standby-timeout-dc"
        m.ComboBoxItems.Item(6).DisplayName = "Hibernate timeout AC"
        m.ComboBoxItems.Item(6).Switch = "-hibernate-timeout-ac"
        m.ComboBoxItems.Item(7).DisplayName = "Hibernate timeout DC"
        m.ComboBoxItems.Item(7).Switch = "-hibernate-timeout-dc"
        ' This item uses the group 2 background colour, while the Value box below uses group 1.
        m.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        m.SyntaxPosition = ItemSyntaxDisplayOrder

        ReDim Preserve InitializePowerConfigChangeSettingData.Item(DeclaratorIndex) : InitializePowerConfigChangeSettingData.Item(DeclaratorIndex) = m
        '--------------------------------------------------------------------------------------
        '/valueswitch
        '--------------------------------------------------------------------------------------
        m = InitializeMyCommandItem()
        DeclaratorIndex += 1 : ItemSyntaxDisplayOrder += 1

        m.Index = DeclaratorIndex
        m.DisplayName = "Value"
        ' The text before ^ matches the combo box's DisplayName "Setting", so the two must be
        ' renamed together.
        m.DependencyPolicies = "Setting^13~24"
        m.InputControlType = InputControlTypeEnum.TextBox
        m.IsRequired = True
        m.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        m.SyntaxPosition = ItemSyntaxDisplayOrder
        ReDim Preserve InitializePowerConfigChangeSettingData.Item(DeclaratorIndex) : InitializePowerConfigChangeSettingData.Item(DeclaratorIndex) = m
        ' Two entries, so Count is 2.
        InitializePowerConfigChangeSettingData.Count = DeclaratorIndex + 1
    End Function
End Module
