''' <summary>
''' Builds the option list for deleting a power setting. It holds two required text boxes: one for a
''' sub-group GUID and one for a setting GUID.
''' </summary>
Module PowerConfig_DeleteSetting
    Public Function InitializePowerConfigDeleteSettingData() As MyCommandItemCollection
        InitializePowerConfigDeleteSettingData.ExtractDataOfSelectedItemOnly = False : InitializePowerConfigDeleteSettingData.IsEndOfBranch = True : InitializePowerConfigDeleteSettingData.CurrentlySelectedItemIndex = -1
        Dim m As MyCommandItem
        Dim DeclaratorIndex As Integer = -1
        Dim ItemSyntaxDisplayOrder As Integer = 2
        m = InitializeMyCommandItem()
        ' The counters step from -1 and 2 to index 0 and position 3. The second box then takes
        ' index 1 and position 4.
        DeclaratorIndex += 1 : ItemSyntaxDisplayOrder += 1

        m.Index = DeclaratorIndex
        m.DisplayName = "Sub-group GUID"
        m.InputControlType = InputControlTypeEnum.TextBox
        m.IsRequired = True
        m.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        m.SyntaxPosition = ItemSyntaxDisplayOrder
        ' ReDim Preserve keeps the first box when the array grows to hold the second.
        ReDim Preserve InitializePowerConfigDeleteSettingData.Item(DeclaratorIndex) : InitializePowerConfigDeleteSettingData.Item(DeclaratorIndex) = m
        m = InitializeMyCommandItem()
        DeclaratorIndex += 1 : ItemSyntaxDisplayOrder += 1

        m.Index = DeclaratorIndex
        m.DisplayName = "Power Setting GUID"
        m.InputControlType = InputControlTypeEnum.TextBox
        m.IsRequired = True
        m.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        m.SyntaxPosition = ItemSyntaxDisplayOrder
        ReDim Preserve InitializePowerConfigDeleteSettingData.Item(DeclaratorIndex) : InitializePowerConfigDeleteSettingData.Item(DeclaratorIndex) = m
        ' Count becomes 2.
        InitializePowerConfigDeleteSettingData.Count = DeclaratorIndex + 1
    End Function
End Module
