''' <summary>
''' Builds a two-entry argument list: a required "Object" text box followed by a required "verinc"
''' switch whose value goes in a second text box. Both items are auto-quoted and in colour group 1.
''' The local SyntaxPosition advances once per item, so if globalNextSyntaxPosition_ is 5 they take
''' positions 6 and 7. Index and SyntaxPosition move in step, and the item at Index i sits at
''' position global + i + 1.
''' </summary>
Module Initialize_NTDSUtility_Auth_Restore_Restore_Object_Verinc_Data
    Public Function InitializeNTDSUtilityAuthRestoreRestoreObjectVerincData() As MyCommandItemCollection
        InitializeNTDSUtilityAuthRestoreRestoreObjectVerincData.ExtractDataOfSelectedItemOnly = False
        InitializeNTDSUtilityAuthRestoreRestoreObjectVerincData.IsEndOfBranch = True
        InitializeNTDSUtilityAuthRestoreRestoreObjectVerincData.CurrentlySelectedItemIndex = -1
        Dim tmpMyCommandItem As MyCommandItem
        Dim i As Integer = -1
        Dim SyntaxPosition As Integer = globalNextSyntaxPosition_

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
        ReDim Preserve InitializeNTDSUtilityAuthRestoreRestoreObjectVerincData.Item(i)
        InitializeNTDSUtilityAuthRestoreRestoreObjectVerincData.Item(i) = tmpMyCommandItem

        tmpMyCommandItem = InitializeMyCommandItem()
        i = i + 1
        SyntaxPosition = SyntaxPosition + 1
        tmpMyCommandItem.Index = i
        tmpMyCommandItem.DisplayName = "Version increment multiplier"
        ' Only this second item carries a Switch; the first supplies a bare value.
        tmpMyCommandItem.Switch = "verinc"
        tmpMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tmpMyCommandItem.IsRequired = True
        tmpMyCommandItem.AutoQuote = True
        tmpMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpMyCommandItem.SyntaxPosition = SyntaxPosition
        ReDim Preserve InitializeNTDSUtilityAuthRestoreRestoreObjectVerincData.Item(i)
        InitializeNTDSUtilityAuthRestoreRestoreObjectVerincData.Item(i) = tmpMyCommandItem

        ' Two items were added, so i ends at 1 and Count is 2.
        InitializeNTDSUtilityAuthRestoreRestoreObjectVerincData.Count = i + 1
    End Function
End Module
