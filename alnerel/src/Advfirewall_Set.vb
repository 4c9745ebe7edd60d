''' <summary>
''' Builds the option list for the "set" level of the advanced firewall command tree. It has seven
''' entries, one per profile or area plus help. Each entry carries the switch text it contributes
''' and, except for help, a child collection built by another module's initializer. Entries are
''' appended one at a time into a growing array, with Index kept equal to the array slot, and Count
''' is set once at the end from the last index.
''' </summary>
Module Advfirewall_Set
    Public Function InitializeAdvfirewallSetData() As MyCommandItemCollection
        Dim ParentList As New MyCommandItemCollection
        ParentList.ExtractDataOfSelectedItemOnly = True
        ParentList.CurrentlySelectedItemIndex = -1
        Dim ItemIndex As Int32 = -1
        ' Position is never raised in this method, so all seven siblings share SyntaxPosition 4,
        ' one below the 5 used by the global properties list beneath them.
        Dim Position As Int32 = 4

        ' ItemIndex starts at -1 and is raised before each use, so the first entry lands in slot
        ' 0. ReDim Preserve grows the array by one slot while keeping the entries already written.
        ItemIndex += 1
        ReDim Preserve ParentList.Item(ItemIndex)
        ParentList.Item(ItemIndex).DisplayName = "All profiles"
        ParentList.Item(ItemIndex).SyntaxPosition = Position
        ParentList.Item(ItemIndex).Switch = "allprofiles"
        ParentList.Item(ItemIndex).Index = ItemIndex
        ParentList.Item(ItemIndex).SubCommandsCollection = Advfirewall_Set_AllProfiles.InitializeAdvfirewallSetAllProfilesData

        ItemIndex += 1
        ReDim Preserve ParentList.Item(ItemIndex)
        ParentList.Item(ItemIndex).DisplayName = "Current profile"
        ParentList.Item(ItemIndex).SyntaxPosition = Position
        ParentList.Item(ItemIndex).Switch = "currentprofile"
        ParentList.Item(ItemIndex).Index = ItemIndex
        ' The current, domain, private and public profiles all call the all-profiles initializer,
        ' so they offer the same sub-options as "All profiles". Each one stores the result of its
        ' own call.
        ParentList.Item(ItemIndex).SubCommandsCollection = Advfirewall_Set_AllProfiles.InitializeAdvfirewallSetAllProfilesData

        ItemIndex += 1
        ReDim Preserve ParentList.Item(ItemIndex)
        ParentList.Item(ItemIndex).DisplayName = "Domain profile"
        ParentList.Item(ItemIndex).SyntaxPosition = Position
        ParentList.Item(ItemIndex).Switch = "domainprofile"
        ParentList.Item(ItemIndex).Index = ItemIndex
        ParentList.Item(ItemIndex).SubCommandsCollection = Advfirewall_Set_AllProfiles.InitializeAdvfirewallSetAllProfilesData

        ItemIndex += 1
        ReDim Preserve ParentList.Item(ItemIndex)
        ParentList.Item(ItemIndex).DisplayName = "Global properties"
        ParentList.Item(ItemIndex).SyntaxPosition = Position
        ParentList.Item(ItemIndex).Switch = "global"
        ParentList.Item(ItemIndex).Index = ItemIndex
        ParentList.Item(ItemIndex).SubCommandsCollection = Advfirewall_Set_GlobalProperties.InitializeAdvfirewallSetGlobalPropertiesData

        ItemIndex += 1
        ReDim Preserve ParentList.Item(ItemIndex)
        ' Help gets no child collection and is instead flagged to execute on double click.
        ParentList.Item(ItemIndex).DisplayName = "Help"
        ParentList.Item(ItemIndex).SyntaxPosition = Position
        ParentList.Item(ItemIndex).Switch = "help"
        ParentList.Item(ItemIndex).Index = ItemIndex
        ParentList.Item(ItemIndex).ExecuteOnDBLClick = True

        ItemIndex += 1
        ReDim Preserve ParentList.Item(ItemIndex)
        ParentList.Item(ItemIndex).DisplayName = "Private profile"
        ParentList.Item(ItemIndex).SyntaxPosition = Position
        ParentList.Item(ItemIndex).Switch = "privateprofile"
        ParentList.Item(ItemIndex).Index = ItemIndex
        ParentList.Item(ItemIndex).SubCommandsCollection = Advfirewall_Set_AllProfiles.InitializeAdvfirewallSetAllProfilesData

        ItemIndex += 1
        ReDim Preserve ParentList.Item(ItemIndex)
        ParentList.Item(ItemIndex).DisplayName = "Public profile"
        ParentList.Item(ItemIndex).SyntaxPosition = Position
        ParentList.Item(ItemIndex).Switch = "publicprofile"
        ParentList.Item(ItemIndex).Index = ItemIndex
        ParentList.Item(ItemIndex).SubCommandsCollection = Advfirewall_Set_AllProfiles.InitializeAdvfirewallSetAllProfilesData

        ' Count is not updated while entries are added, so any new entry must be placed before
        ' this line. Seven entries end at index 6, which gives Count 7.
        ParentList.Count = ItemIndex + 1
        Return ParentList
    End Function

End Module
