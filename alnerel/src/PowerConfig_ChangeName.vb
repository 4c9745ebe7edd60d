''' <summary>
''' Builds the option list for renaming a power scheme. The list is a shared GUID item copied from
''' InitializePowerConfigGUIDSharedSwitchData(), then a required quoted Name box, then an optional
''' quoted Description box. The shared item's Index and SyntaxPosition are overwritten after the
''' copy so they match this collection's counters. Later items carry DependencyPolicies strings that
''' point back to earlier entries by name.
''' </summary>
Module PowerConfig_ChangeName
    Public Function InitializePowerConfigChangeNameData() As MyCommandItemCollection
        InitializePowerConfigChangeNameData.ExtractDataOfSelectedItemOnly = False : InitializePowerConfigChangeNameData.IsEndOfBranch = True : InitializePowerConfigChangeNameData.CurrentlySelectedItemIndex = -1
        Dim m As MyCommandItem
        Dim DeclaratorIndex As Integer = -1
        Dim ItemSyntaxDisplayOrder As Integer = 2
        ' The counters are advanced before the GUID block, so the shared GUID item lands at index
        ' 0 with SyntaxPosition 3. The items that follow get index 1 with position 4, and index 2
        ' with position 5.
        DeclaratorIndex += 1 : ItemSyntaxDisplayOrder += 1
        '--------------------------------------------------------------------------------------
        '/guid switch
        '--------------------------------------------------------------------------------------
        ReDim Preserve InitializePowerConfigChangeNameData.Item(DeclaratorIndex) : InitializePowerConfigChangeNameData.Item(DeclaratorIndex) = InitializePowerConfigGUIDSharedSwitchData() : InitializePowerConfigChangeNameData.Item(DeclaratorIndex).Index = DeclaratorIndex : InitializePowerConfigChangeNameData.Item(DeclaratorIndex).SyntaxPosition = ItemSyntaxDisplayOrder
        '--------------------------------------------------------------------------------------
        '/name switch
        '--------------------------------------------------------------------------------------
        m = InitializeMyCommandItem()
        DeclaratorIndex += 1 : ItemSyntaxDisplayOrder += 1

        m.Index = DeclaratorIndex
        m.DisplayName = "Name"
        ' No Switch is assigned here, unlike the report switches elsewhere. The dependency
        ' string's leading text refers to the GUID entry.
        m.DependencyPolicies = "GUID^13~24"
        m.InputControlType = InputControlTypeEnum.TextBox
        m.AutoQuote = True
        m.IsRequired = True
        m.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        m.SyntaxPosition = ItemSyntaxDisplayOrder
        ReDim Preserve InitializePowerConfigChangeNameData.Item(DeclaratorIndex) : InitializePowerConfigChangeNameData.Item(DeclaratorIndex) = m
        '--------------------------------------------------------------------------------------
        '/description switch
        '--------------------------------------------------------------------------------------
        m = InitializeMyCommandItem()
        DeclaratorIndex += 1 : ItemSyntaxDisplayOrder += 1

        m.Index = DeclaratorIndex
        m.DisplayName = "Description"
        ' The text before ^ matches the DisplayName "Name" of the item above, so renaming that
        ' item means editing this string as well.
        m.DependencyPolicies = "Name^14~24"
        m.InputControlType = InputControlTypeEnum.TextBox
        m.AutoQuote = True
        m.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        m.SyntaxPosition = ItemSyntaxDisplayOrder
        ReDim Preserve InitializePowerConfigChangeNameData.Item(DeclaratorIndex) : InitializePowerConfigChangeNameData.Item(DeclaratorIndex) = m
        ' With three entries the last index is 2, so Count becomes 3.
        InitializePowerConfigChangeNameData.Count = DeclaratorIndex + 1
    End Function
End Module
