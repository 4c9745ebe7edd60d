''' <summary>
''' Builds the option collection for creating a scheme, holding one text entry for the scheme name
''' and marked as the end of its branch.
''' </summary>
Module PowerConfig_CreateScheme
    ''' <summary>
    ''' A single required, auto-quoted name with no Switch of its own. It gets Index 0 and position
    ''' 3.
    ''' </summary>
    Public Function InitializePowerConfigCreateSchemeData() As MyCommandItemCollection
        InitializePowerConfigCreateSchemeData.ExtractDataOfSelectedItemOnly = False : InitializePowerConfigCreateSchemeData.IsEndOfBranch = True : InitializePowerConfigCreateSchemeData.CurrentlySelectedItemIndex = -1
        Dim m As MyCommandItem
        Dim DeclaratorIndex As Integer = -1
        Dim ItemSyntaxDisplayOrder As Integer = 2

        m = InitializeMyCommandItem()
        DeclaratorIndex += 1 : ItemSyntaxDisplayOrder += 1

        m.Index = DeclaratorIndex
        m.DisplayName = "Name"
        m.InputControlType = InputControlTypeEnum.TextBox
        m.AutoQuote = True
        m.IsRequired = True
        m.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        m.SyntaxPosition = ItemSyntaxDisplayOrder
        ' With DeclaratorIndex at 0, ReDim Preserve creates a one-slot array, so the name entry is
        ' the only item.
        ReDim Preserve InitializePowerConfigCreateSchemeData.Item(DeclaratorIndex) : InitializePowerConfigCreateSchemeData.Item(DeclaratorIndex) = m
        ' One entry, Count 1. Any entry added later must advance both counters before this line.
        InitializePowerConfigCreateSchemeData.Count = DeclaratorIndex + 1
    End Function
End Module
