''' <summary>
''' Builds the global properties list one level below the set list, with every entry at
''' SyntaxPosition 5. Four entries each hand off to a child initializer for their own options. A
''' help entry has no children and executes on double click. Entries are appended into a growing
''' array with Index equal to slot, and Count is set once at the end.
''' </summary>
Module Advfirewall_Set_GlobalProperties
    Public Function InitializeAdvfirewallSetGlobalPropertiesData() As MyCommandItemCollection
        Dim ParentList As New MyCommandItemCollection
        ParentList.ExtractDataOfSelectedItemOnly = True
        ParentList.CurrentlySelectedItemIndex = -1
        Dim ItemIndex As Int32 = -1
        ' This stays at 5 for every entry here. That is one above the 4 used by the parent list,
        ' and it is the value the IP security leaf list starts from.
        Dim Position As Int32 = 5

        ItemIndex += 1
        ReDim Preserve ParentList.Item(ItemIndex)
        ParentList.Item(ItemIndex).DisplayName = "IP security"
        ' Only the IP security entry sets a FullName alongside its shorter DisplayName.
        ParentList.Item(ItemIndex).FullName = "Internet Protocol Security"
        ParentList.Item(ItemIndex).SyntaxPosition = Position
        ParentList.Item(ItemIndex).Switch = "ipsec"
        ParentList.Item(ItemIndex).Index = ItemIndex
        ParentList.Item(ItemIndex).SubCommandsCollection = Advfirewall_Set_GlobalProperties_IPSecurity.InitializeAdvfirewallSetGlobalPropertiesIPSecurityData

        ItemIndex += 1
        ReDim Preserve ParentList.Item(ItemIndex)
        ParentList.Item(ItemIndex).DisplayName = "Main mode"
        ParentList.Item(ItemIndex).SyntaxPosition = Position
        ParentList.Item(ItemIndex).Switch = "mainmode"
        ParentList.Item(ItemIndex).Index = ItemIndex
        ParentList.Item(ItemIndex).SubCommandsCollection = Advfirewall_Set_GlobalProperties_MainMode.InitializeAdvfirewallSetGlobalPropertiesMainModeData

        ItemIndex += 1
        ReDim Preserve ParentList.Item(ItemIndex)
        ParentList.Item(ItemIndex).DisplayName = "Stateful FTP"
        ParentList.Item(ItemIndex).SyntaxPosition = Position
        ParentList.Item(ItemIndex).Switch = "statefulftp"
        ParentList.Item(ItemIndex).Index = ItemIndex
        ParentList.Item(ItemIndex).SubCommandsCollection = Advfirewall_Set_GlobalProperties_StatefulFTP.InitializeAdvfirewallSetGlobalPropertiesStatefulFTPData

        ItemIndex += 1
        ReDim Preserve ParentList.Item(ItemIndex)
        ParentList.Item(ItemIndex).DisplayName = "Stateful PPTP"
        ParentList.Item(ItemIndex).SyntaxPosition = Position
        ParentList.Item(ItemIndex).Switch = "statefulpptp"
        ParentList.Item(ItemIndex).Index = ItemIndex
        ParentList.Item(ItemIndex).SubCommandsCollection = Advfirewall_Set_GlobalProperties_StatefulFTP.InitializeAdvfirewallSetGlobalPropertiesStatefulFTPData

        ItemIndex += 1
        ReDim Preserve ParentList.Item(ItemIndex)
        ParentList.Item(ItemIndex).DisplayName = "Help"
        ParentList.Item(ItemIndex).SyntaxPosition = Position
        ParentList.Item(ItemIndex).Switch = "help"
        ParentList.Item(ItemIndex).Index = ItemIndex
        ParentList.Item(ItemIndex).ExecuteOnDBLClick = True

        ' Five entries end at index 4, which gives Count 5.
        ParentList.Count = ItemIndex + 1
        Return ParentList
    End Function
End Module
