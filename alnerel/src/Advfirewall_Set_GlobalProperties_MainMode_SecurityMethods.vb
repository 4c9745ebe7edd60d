''' <summary>
''' Builds the option list for main mode security methods. A new collection is marked as a leaf with
''' nothing selected, one required item offering a "default" preset is filled and appended, and
''' Count is set from the final index.
''' </summary>
Module Advfirewall_Set_GlobalProperties_MainMode_SecurityMethods
    ''' <summary>
    ''' Leaf list with a single required entry at slot 7, one past the "mmsecmethods" keyword at
    ''' slot 6.
    ''' </summary>
    Public Function InitializeAdvfirewallSetGlobalPropertiesMainModeSecurityMethodsData() As MyCommandItemCollection
        Dim ParentList As New MyCommandItemCollection
        ParentList.ExtractDataOfSelectedItemOnly = False
        ParentList.IsEndOfBranch = True
        ParentList.CurrentlySelectedItemIndex = -1
        Dim NewCmd As New MyCommandItem
        Dim ItemIndex As Int32 = -1
        Dim Position As Int32 = 6

        NewCmd = Functions.InitializeMyCommandItem()
        ItemIndex += 1
        Position += 1
        NewCmd.Index = ItemIndex
        NewCmd.DisplayName = "Security methods"
        NewCmd.InputControlType = InputControlTypeEnum.TextAndComboBox
        NewCmd.IsRequired = True
            ' The only preset entry is "default", so bound 0 matches Count 1.
            ReDim NewCmd.ComboBoxItems.Item(0)
            NewCmd.ComboBoxItems.Count = 1
            ' Entries are reached only through Declarations.IncrementComboIndex: one call with
            ' True comes before them and each entry line makes a call with False, so the order of
            ' these lines decides which slot each value lands in.
            Declarations.IncrementComboIndex(True, True)
            NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Default"
            NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "default"
        NewCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        NewCmd.SyntaxPosition = Position
        ReDim Preserve ParentList.Item(ItemIndex)
        ParentList.Item(ItemIndex) = NewCmd

        ParentList.Count = ItemIndex + 1
        Return ParentList
    End Function
End Module
