''' <summary>
''' Builds the main mode list at SyntaxPosition 6 with two entries, key lifetime and security
''' methods. Each entry takes its options from its own child initializer. Entries are appended into
''' a growing array and Count is set to 2 at the end.
''' </summary>
Module Advfirewall_Set_GlobalProperties_MainMode
    Public Function InitializeAdvfirewallSetGlobalPropertiesMainModeData() As MyCommandItemCollection
        Dim ParentList As New MyCommandItemCollection
        ParentList.ExtractDataOfSelectedItemOnly = True
        ParentList.CurrentlySelectedItemIndex = -1
        Dim ItemIndex As Int32 = -1
        ' This is one above the global properties list, and it is also the value the key lifetime
        ' leaf list starts from before raising its own positions.
        Dim Position As Int32 = 6

        ItemIndex += 1
        ReDim Preserve ParentList.Item(ItemIndex)
        ParentList.Item(ItemIndex).DisplayName = "Key lifetime"
        ParentList.Item(ItemIndex).SyntaxPosition = Position
        ParentList.Item(ItemIndex).Switch = "mmkeylifetime"
        ParentList.Item(ItemIndex).Index = ItemIndex
        ParentList.Item(ItemIndex).SubCommandsCollection = Advfirewall_Set_GlobalProperties_MainMode_MMKeyLifeTime.InitializeAdvfirewallSetGlobalPropertiesMainModeMMKeyLifeTimeData

        ItemIndex += 1
        ReDim Preserve ParentList.Item(ItemIndex)
        ParentList.Item(ItemIndex).DisplayName = "Security methods"
        ParentList.Item(ItemIndex).SyntaxPosition = Position
        ParentList.Item(ItemIndex).Switch = "mmsecmethods"
        ParentList.Item(ItemIndex).Index = ItemIndex
        ParentList.Item(ItemIndex).SubCommandsCollection = Advfirewall_Set_GlobalProperties_MainMode_SecurityMethods.InitializeAdvfirewallSetGlobalPropertiesMainModeSecurityMethodsData

        ParentList.Count = ItemIndex + 1
        Return ParentList
    End Function
End Module
