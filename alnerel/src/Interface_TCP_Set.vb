''' <summary>
''' Builds the menu level that lists the settable TCP branches (Help, Global, heuristics, security,
''' supplemental) as one MyCommandItemCollection, numbering the entries in the order they are added.
''' Every entry except Help gets its own collection at once by calling the matching module's
''' initializer, so building this level also builds all four child levels. Unlike those child
''' levels, this one asks that only the chosen entry's data be extracted, and it never sets
''' IsEndOfBranch. Help comes first here, while the child lists put Help last.
''' </summary>
Module Interface_TCP_Set
    Function InitializeNetshInterfaceTCPSetData() As MyCommandItemCollection
        ' Set True at this menu level; the supplemental child collection built below sets the same
        ' flag False.
        InitializeNetshInterfaceTCPSetData.ExtractDataOfSelectedItemOnly = True
        ' -1 lies outside the 0-based index range, so no entry is selected when the collection is
        ' built.
        InitializeNetshInterfaceTCPSetData.CurrentlySelectedItemIndex = -1
        ' cIData starts at -1 and is raised before each entry is added, so the first entry gets
        ' index 0 and the fifth gets index 4.
        Dim cIData As Integer = -1
        Dim SpaceMultiplier As Integer
        ' Every entry at this level shares position 5 because the value is never incremented here,
        ' unlike the leaf builders.
        SpaceMultiplier = 5

        'add help
        cIData += 1
        ' ReDim Preserve grows Item by one slot and keeps the earlier entries; it must run before
        ' the slot is written, or the write falls outside the array.
        ReDim Preserve InitializeNetshInterfaceTCPSetData.Item(cIData)
        InitializeNetshInterfaceTCPSetData.Item(cIData).DisplayName = "Help"
        InitializeNetshInterfaceTCPSetData.Item(cIData).SyntaxPosition = SpaceMultiplier
        InitializeNetshInterfaceTCPSetData.Item(cIData).Switch = "?"
        InitializeNetshInterfaceTCPSetData.Item(cIData).Index = cIData
        InitializeNetshInterfaceTCPSetData.Item(cIData).ExecuteOnDBLClick = True

        'add global
        cIData += 1
        ReDim Preserve InitializeNetshInterfaceTCPSetData.Item(cIData)
        InitializeNetshInterfaceTCPSetData.Item(cIData).DisplayName = "Global"
        InitializeNetshInterfaceTCPSetData.Item(cIData).FullName = "Global TCP Parameters"
        InitializeNetshInterfaceTCPSetData.Item(cIData).SyntaxPosition = SpaceMultiplier
        InitializeNetshInterfaceTCPSetData.Item(cIData).Switch = "global"
        InitializeNetshInterfaceTCPSetData.Item(cIData).Index = cIData
        ' The child collection is built at the moment this level is built, not when the entry is
        ' first opened.
        InitializeNetshInterfaceTCPSetData.Item(cIData).SubCommandsCollection = Interface_TCP_Set_Global.InitializeNetshInterfaceTCPSetGlobalData()

        'add heuristics
        cIData += 1
        ReDim Preserve InitializeNetshInterfaceTCPSetData.Item(cIData)
        InitializeNetshInterfaceTCPSetData.Item(cIData).DisplayName = "heuristics"
        InitializeNetshInterfaceTCPSetData.Item(cIData).FullName = ""
        InitializeNetshInterfaceTCPSetData.Item(cIData).SyntaxPosition = SpaceMultiplier
        InitializeNetshInterfaceTCPSetData.Item(cIData).Switch = "heuristics"
        InitializeNetshInterfaceTCPSetData.Item(cIData).Index = cIData
        ' heuristics and security open on double-click like Help; Global and supplemental do not
        ' set ExecuteOnDBLClick.
        InitializeNetshInterfaceTCPSetData.Item(cIData).ExecuteOnDBLClick = True
        InitializeNetshInterfaceTCPSetData.Item(cIData).SubCommandsCollection = Interface_TCP_Set_Heuristics.InitializeNetshInterfaceTCPSetHeuristicsData()

        'add security
        cIData += 1
        ReDim Preserve InitializeNetshInterfaceTCPSetData.Item(cIData)
        InitializeNetshInterfaceTCPSetData.Item(cIData).DisplayName = "security"
        InitializeNetshInterfaceTCPSetData.Item(cIData).FullName = ""
        InitializeNetshInterfaceTCPSetData.Item(cIData).SyntaxPosition = SpaceMultiplier
        InitializeNetshInterfaceTCPSetData.Item(cIData).Switch = "security"
        InitializeNetshInterfaceTCPSetData.Item(cIData).Index = cIData
        InitializeNetshInterfaceTCPSetData.Item(cIData).ExecuteOnDBLClick = True
        InitializeNetshInterfaceTCPSetData.Item(cIData).SubCommandsCollection = Interface_TCP_Set_Security.InitializeNetshInterfaceTCPSetSecurityData()

        'add supplemental
        cIData += 1
        ReDim Preserve InitializeNetshInterfaceTCPSetData.Item(cIData)
        InitializeNetshInterfaceTCPSetData.Item(cIData).DisplayName = "supplemental"
        InitializeNetshInterfaceTCPSetData.Item(cIData).FullName = ""
        InitializeNetshInterfaceTCPSetData.Item(cIData).SyntaxPosition = SpaceMultiplier
        InitializeNetshInterfaceTCPSetData.Item(cIData).Switch = "supplemental"
        InitializeNetshInterfaceTCPSetData.Item(cIData).Index = cIData
        InitializeNetshInterfaceTCPSetData.Item(cIData).SubCommandsCollection = Interface_TCP_Set_Supplemental.InitializeNetshInterfaceTCPSetSupplementalData()


        ' Count is the last index plus one: 4 + 1 = 5 entries.
        InitializeNetshInterfaceTCPSetData.Count = cIData + 1
    End Function


End Module
