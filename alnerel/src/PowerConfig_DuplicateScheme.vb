''' <summary>
''' Builds the option list for duplicating a scheme. The list is the shared GUID item copied from
''' InitializePowerConfigGUIDSharedSwitchData(), followed by an optional, auto-quoted Destination
''' GUID text box. The shared item has its Index and SyntaxPosition reassigned after the copy to fit
''' this collection's numbering.
''' </summary>
Module PowerConfig_DuplicateScheme
    Public Function InitializePowerConfigDuplicateSchemeData() As MyCommandItemCollection
        InitializePowerConfigDuplicateSchemeData.ExtractDataOfSelectedItemOnly = False : InitializePowerConfigDuplicateSchemeData.IsEndOfBranch = True : InitializePowerConfigDuplicateSchemeData.CurrentlySelectedItemIndex = -1
        Dim m As MyCommandItem
        Dim DeclaratorIndex As Integer = -1
        Dim ItemSyntaxDisplayOrder As Integer = 2
        ' The counters are advanced before the copy, so the shared item takes index 0 and position
        ' 3.
        DeclaratorIndex += 1 : ItemSyntaxDisplayOrder += 1
        '--------------------------------------------------------------------------------------
        '/guid switch
        '--------------------------------------------------------------------------------------
        ReDim Preserve InitializePowerConfigDuplicateSchemeData.Item(DeclaratorIndex) : InitializePowerConfigDuplicateSchemeData.Item(DeclaratorIndex) = InitializePowerConfigGUIDSharedSwitchData() : InitializePowerConfigDuplicateSchemeData.Item(DeclaratorIndex).Index = DeclaratorIndex : InitializePowerConfigDuplicateSchemeData.Item(DeclaratorIndex).SyntaxPosition = ItemSyntaxDisplayOrder
        m = InitializeMyCommandItem()
        DeclaratorIndex += 1 : ItemSyntaxDisplayOrder += 1

        m.Index = DeclaratorIndex
        m.DisplayName = "Destination GUID"
        ' Destination GUID is not marked IsRequired. Its dependency string refers to the GUID
        ' entry by text.
        m.DependencyPolicies = "GUID^14~24"
        m.InputControlType = InputControlTypeEnum.TextBox
        m.AutoQuote = True
        m.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        m.SyntaxPosition = ItemSyntaxDisplayOrder
        ReDim Preserve InitializePowerConfigDuplicateSchemeData.Item(DeclaratorIndex) : InitializePowerConfigDuplicateSchemeData.Item(DeclaratorIndex) = m
        ' Count is 2, one more than the last index 1.
        InitializePowerConfigDuplicateSchemeData.Count = DeclaratorIndex + 1
    End Function
End Module
