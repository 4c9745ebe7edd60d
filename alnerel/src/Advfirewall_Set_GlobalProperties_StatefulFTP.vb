''' <summary>
''' Builds a leaf option list with one required combo item offering enable, disable and not
''' configured. It follows the same steps as the neighbouring builders: a new collection, the item
''' filled and appended, and Count set from the final index.
''' </summary>
Module Advfirewall_Set_GlobalProperties_StatefulFTP
    ''' <summary>
    ''' Leaf list with one required setting at slot 6, one past the keyword at slot 5. Stateful PPTP
    ''' uses it too, and each call builds a new collection.
    ''' </summary>
    Public Function InitializeAdvfirewallSetGlobalPropertiesStatefulFTPData() As MyCommandItemCollection
        Dim ParentList As New MyCommandItemCollection
        ParentList.ExtractDataOfSelectedItemOnly = False
        ParentList.IsEndOfBranch = True
        ParentList.CurrentlySelectedItemIndex = -1
        Dim NewCmd As New MyCommandItem
        Dim ItemIndex As Int32 = -1
        Dim Position As Int32 = 5

        NewCmd = Functions.InitializeMyCommandItem()
        ItemIndex += 1
        Position += 1
        NewCmd.Index = ItemIndex
        NewCmd.DisplayName = "Setting"
        NewCmd.InputControlType = InputControlTypeEnum.ComboBox
        ' Unlike the IP security options, this item sets no Switch or ExclusiveToAll, so its
        ' command text values sit only in the combo entries.
        NewCmd.IsRequired = True
            ' Bound 2 matches Count 3 and the three entries below.
            ReDim NewCmd.ComboBoxItems.Item(2)
            NewCmd.ComboBoxItems.Count = 3
            Declarations.IncrementComboIndex(True, True)
            NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Enable"
            NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "enable"
            NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Disable"
            NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "disable"
            NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).DisplayName = "Not configured"
            NewCmd.ComboBoxItems.Item(Declarations.IncrementComboIndex(False, True)).Switch = "notconfigured"
        NewCmd.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        NewCmd.SyntaxPosition = Position
        ' ItemIndex is 0 here, so ReDim Preserve creates a one-slot array and Count below becomes
        ' 0 + 1 = 1. Adding a second setting means repeating the fill, ReDim and assign block
        ' before that Count line.
        ReDim Preserve ParentList.Item(ItemIndex)
        ParentList.Item(ItemIndex) = NewCmd

        ParentList.Count = ItemIndex + 1
        Return ParentList
    End Function
End Module
