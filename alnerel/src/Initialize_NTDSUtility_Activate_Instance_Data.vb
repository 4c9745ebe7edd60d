''' <summary>
''' Builds a one-entry argument list whose only item is a required, auto-quoted text box labelled
''' "Instance", in colour group 1. The collection is flagged as a branch end, and its single item
''' takes the syntax position one past globalNextSyntaxPosition_. That global is only read here and
''' is never advanced.
''' </summary>
Module Initialize_NTDSUtility_Activate_Instance_Data
    Function InitializeNTDSUtilityActivateInstanceData() As MyCommandItemCollection
        InitializeNTDSUtilityActivateInstanceData.ExtractDataOfSelectedItemOnly = False
        InitializeNTDSUtilityActivateInstanceData.IsEndOfBranch = True
        InitializeNTDSUtilityActivateInstanceData.CurrentlySelectedItemIndex = -1
        Dim tmpMyCommandItem As MyCommandItem
        Dim i As Integer = -1
        Dim SyntaxPosition As Integer = globalNextSyntaxPosition_

        tmpMyCommandItem = InitializeMyCommandItem()
        i = i + 1
        SyntaxPosition = SyntaxPosition + 1
        tmpMyCommandItem.Index = i
        tmpMyCommandItem.DisplayName = "Instance"
        tmpMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tmpMyCommandItem.IsRequired = True
        tmpMyCommandItem.AutoQuote = True
        tmpMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpMyCommandItem.SyntaxPosition = SyntaxPosition
        ReDim Preserve InitializeNTDSUtilityActivateInstanceData.Item(i)
        InitializeNTDSUtilityActivateInstanceData.Item(i) = tmpMyCommandItem

        ' Count is i + 1 because i started at -1, so with one item Count is 1.
        InitializeNTDSUtilityActivateInstanceData.Count = i + 1
    End Function
End Module
