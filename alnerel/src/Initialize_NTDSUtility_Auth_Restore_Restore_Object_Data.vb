''' <summary>
''' Builds a one-entry argument list holding a single required, auto-quoted text box labelled
''' "Object", at syntax position globalNextSyntaxPosition_ + 1, in colour group 1. Apart from its
''' label, it matches the file-item builder above except that no browse dialog is set.
''' </summary>
Module Initialize_NTDSUtility_Auth_Restore_Restore_Object_Data
    Public Function InitializeNTDSUtilityAuthRestoreRestoreObjectData() As MyCommandItemCollection
        InitializeNTDSUtilityAuthRestoreRestoreObjectData.ExtractDataOfSelectedItemOnly = False
        InitializeNTDSUtilityAuthRestoreRestoreObjectData.IsEndOfBranch = True
        InitializeNTDSUtilityAuthRestoreRestoreObjectData.CurrentlySelectedItemIndex = -1
        Dim tmpMyCommandItem As MyCommandItem
        Dim i As Integer = -1
        Dim SyntaxPosition As Integer = globalNextSyntaxPosition_

        ' Fields not set below keep whatever values InitializeMyCommandItem returns.
        tmpMyCommandItem = InitializeMyCommandItem()
        i = i + 1
        SyntaxPosition = SyntaxPosition + 1
        tmpMyCommandItem.Index = i
        tmpMyCommandItem.DisplayName = "Object"
        tmpMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tmpMyCommandItem.IsRequired = True
        tmpMyCommandItem.AutoQuote = True
        tmpMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpMyCommandItem.SyntaxPosition = SyntaxPosition
        ReDim Preserve InitializeNTDSUtilityAuthRestoreRestoreObjectData.Item(i)
        InitializeNTDSUtilityAuthRestoreRestoreObjectData.Item(i) = tmpMyCommandItem

        InitializeNTDSUtilityAuthRestoreRestoreObjectData.Count = i + 1
    End Function
End Module
