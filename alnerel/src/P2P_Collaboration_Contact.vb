''' <summary>
''' Builds the contact submenu: seven entries at syntax position 5, one level deeper than the
''' collaboration menu. Dump and Help are flagged ExecuteOnDBLClick and have no children. Delete,
''' Export, Import, Set and Show each hold a sub-collection returned by their own Initialize
''' function, so one call here builds the entire contact tree. The entries are added in alphabetical
''' order of DisplayName, and each entry's Index equals its slot in Item.
''' </summary>
Module P2P_Collaboration_Contact

    Public Function InitializeNetshP2PCollaborationContactData() As MyCommandItemCollection
        Dim Dat As New MyCommandItemCollection
        Dat.ExtractDataOfSelectedItemOnly = True
        Dat.CurrentlySelectedItemIndex = -1

        Dim i As Integer = -1
        ' The level is fixed for every entry here. The parameter lists below start their own
        ' counter at this same 5 and increment it before use, so their first field lands at 6.
        Dim SyntaxPosition As Integer = 5

        i = i + 1
        ReDim Preserve Dat.Item(i)
        Dat.Item(i).DisplayName = "Delete"
        Dat.Item(i).FullName = "Delete Contact"
        Dat.Item(i).SyntaxPosition = SyntaxPosition
        Dat.Item(i).Switch = "delete"
        Dat.Item(i).Index = i
        ' Child builders run in list order, Delete, Export, Import, Set, then Show, each at the
        ' moment its entry is filled.
        Dat.Item(i).SubCommandsCollection = InitializeNetshP2PCollaborationContactDeleteData()

        i = i + 1
        ReDim Preserve Dat.Item(i)
        Dat.Item(i).DisplayName = "Dump"
        Dat.Item(i).FullName = "Display configuration script"
        Dat.Item(i).SyntaxPosition = SyntaxPosition
        Dat.Item(i).Switch = "dump"
        Dat.Item(i).Index = i
        Dat.Item(i).ExecuteOnDBLClick = True

        i = i + 1
        ReDim Preserve Dat.Item(i)
        Dat.Item(i).DisplayName = "Export"
        Dat.Item(i).FullName = "Export the Me Contact"
        Dat.Item(i).SyntaxPosition = SyntaxPosition
        Dat.Item(i).Switch = "export"
        Dat.Item(i).Index = i
        Dat.Item(i).SubCommandsCollection = InitializeNetshP2PCollaborationContactExportData()

        i = i + 1
        ReDim Preserve Dat.Item(i)
        Dat.Item(i).DisplayName = "Help"
        Dat.Item(i).SyntaxPosition = SyntaxPosition
        Dat.Item(i).Switch = "?"
        Dat.Item(i).Index = i
        Dat.Item(i).ExecuteOnDBLClick = True

        i = i + 1
        ReDim Preserve Dat.Item(i)
        Dat.Item(i).DisplayName = "Import"
        Dat.Item(i).FullName = "Import Contact"
        Dat.Item(i).SyntaxPosition = SyntaxPosition
        Dat.Item(i).Switch = "import"
        Dat.Item(i).Index = i
        Dat.Item(i).SubCommandsCollection = InitializeNetshP2PCollaborationContactImportData()

        i = i + 1
        ReDim Preserve Dat.Item(i)
        Dat.Item(i).DisplayName = "Set"
        Dat.Item(i).FullName = "Change Contact Data"
        Dat.Item(i).SyntaxPosition = SyntaxPosition
        Dat.Item(i).Switch = "set"
        Dat.Item(i).Index = i
        Dat.Item(i).SubCommandsCollection = InitializeNetshP2PCollaborationContactSetData()

        i = i + 1
        ReDim Preserve Dat.Item(i)
        Dat.Item(i).DisplayName = "Show"
        Dat.Item(i).FullName = "Show Contact Information"
        Dat.Item(i).SyntaxPosition = SyntaxPosition
        Dat.Item(i).Switch = "show"
        Dat.Item(i).Index = i
        Dat.Item(i).SubCommandsCollection = InitializeNetshP2PCollaborationContactShowData()

        ' Seven blocks ran, so i ends at 6 and Count becomes 7.
        Dat.Count = i + 1
        Return Dat
    End Function


End Module
