''' <summary>
''' Builds the item list for the TCP add step of the netsh command tree. It holds a Help item plus
''' four choices, and each choice gets a child parameter list built right away by its own
''' Initialize...Data function, so one call assembles the whole subtree. Every item shares syntax
''' position 5. The list starts with no item selected (index -1). Items are appended one at a time
''' by growing the array, and Count is set last from the final index.
''' </summary>
Module Interface_TCP_Add
    Function InitializeNetshInterfaceTCPAddData() As MyCommandItemCollection

        ' The entries below all share one syntax position; this list sets the flag True, while the
        ' child lists it builds set it False.
        InitializeNetshInterfaceTCPAddData.ExtractDataOfSelectedItemOnly = True
        InitializeNetshInterfaceTCPAddData.CurrentlySelectedItemIndex = -1
        Dim itmIdx As Integer = -1
        ' Never incremented between items, so every entry here sits at position 5. The child lists
        ' also start from 5 but step before first use, which puts their first parameter at 6.
        Dim syntaxPos As Integer = 5


        itmIdx = itmIdx + 1
        ' ReDim Preserve grows the array by one slot and keeps earlier entries. The slot number
        ' equals itmIdx, so each item's Index always matches its array position.
        ReDim Preserve InitializeNetshInterfaceTCPAddData.Item(itmIdx)

        InitializeNetshInterfaceTCPAddData.Item(itmIdx).DisplayName = "Help"
        InitializeNetshInterfaceTCPAddData.Item(itmIdx).SyntaxPosition = syntaxPos
        InitializeNetshInterfaceTCPAddData.Item(itmIdx).Switch = "?"
        InitializeNetshInterfaceTCPAddData.Item(itmIdx).Index = itmIdx
        ' Help is the only entry here with no child list and is set to run on double-click.
        InitializeNetshInterfaceTCPAddData.Item(itmIdx).ExecuteOnDBLClick = True
        '-----------------------------------------------------------------------
        itmIdx = itmIdx + 1
        ReDim Preserve InitializeNetshInterfaceTCPAddData.Item(itmIdx)

        InitializeNetshInterfaceTCPAddData.Item(itmIdx).DisplayName = "Chimney app"
        InitializeNetshInterfaceTCPAddData.Item(itmIdx).FullName = "Chimney Application"
        InitializeNetshInterfaceTCPAddData.Item(itmIdx).SyntaxPosition = syntaxPos
        InitializeNetshInterfaceTCPAddData.Item(itmIdx).Switch = "chimneyapplication"
        InitializeNetshInterfaceTCPAddData.Item(itmIdx).Index = itmIdx
        ' Calling the builder here constructs the whole Chimney app parameter list while this list
        ' is being built, and the result is stored on the item.
        InitializeNetshInterfaceTCPAddData.Item(itmIdx).SubCommandsCollection = InitializeNetshInterfaceTCPAddChimneyAppData()
        '-----------------------------------------------------------------------
        itmIdx = itmIdx + 1
        ReDim Preserve InitializeNetshInterfaceTCPAddData.Item(itmIdx)

        InitializeNetshInterfaceTCPAddData.Item(itmIdx).DisplayName = "Chimney port"
        InitializeNetshInterfaceTCPAddData.Item(itmIdx).SyntaxPosition = syntaxPos
        InitializeNetshInterfaceTCPAddData.Item(itmIdx).Switch = "chimneyport"
        InitializeNetshInterfaceTCPAddData.Item(itmIdx).Index = itmIdx
        InitializeNetshInterfaceTCPAddData.Item(itmIdx).SubCommandsCollection = InitializeNetshInterfaceTCPAddChimneyPortData()
        '-----------------------------------------------------------------------
        itmIdx = itmIdx + 1
        ReDim Preserve InitializeNetshInterfaceTCPAddData.Item(itmIdx)
        InitializeNetshInterfaceTCPAddData.Item(itmIdx).DisplayName = "suppl port"
        InitializeNetshInterfaceTCPAddData.Item(itmIdx).FullName = "Supplemental port"
        InitializeNetshInterfaceTCPAddData.Item(itmIdx).Description = "Add a source port, destination port filter to the TCP supplemental filter table"
        InitializeNetshInterfaceTCPAddData.Item(itmIdx).SyntaxPosition = syntaxPos
        InitializeNetshInterfaceTCPAddData.Item(itmIdx).Switch = "supplementalport"
        InitializeNetshInterfaceTCPAddData.Item(itmIdx).Index = itmIdx
        InitializeNetshInterfaceTCPAddData.Item(itmIdx).SubCommandsCollection = InitializeNetshInterfaceTCPAddSupplementalPortData()
        '-----------------------------------------------------------------------
        itmIdx = itmIdx + 1
        ReDim Preserve InitializeNetshInterfaceTCPAddData.Item(itmIdx)
        InitializeNetshInterfaceTCPAddData.Item(itmIdx).DisplayName = "suppl subnet"
        InitializeNetshInterfaceTCPAddData.Item(itmIdx).FullName = "Supplemental subnet"
        InitializeNetshInterfaceTCPAddData.Item(itmIdx).Description = "Add a destination subnet filter to the TCP supplemental filter table"
        InitializeNetshInterfaceTCPAddData.Item(itmIdx).SyntaxPosition = syntaxPos
        InitializeNetshInterfaceTCPAddData.Item(itmIdx).Switch = "supplementalsubnet"
        InitializeNetshInterfaceTCPAddData.Item(itmIdx).Index = itmIdx
        InitializeNetshInterfaceTCPAddData.Item(itmIdx).SubCommandsCollection = InitializeNetshInterfaceTCPAddSupplementalSubnetData()

        ' Count is set apart from the array, so it must match the array length. After five appends
        ' itmIdx is 4, giving a Count of 5.
        InitializeNetshInterfaceTCPAddData.Count = itmIdx + 1
    End Function

    
End Module
