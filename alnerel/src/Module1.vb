''' <summary>
''' Builds the menu level for the root command set: seven entries that each hand off to a separate
''' builder for their options, and a final help entry run on double-click. Like the other menu
''' builders, it raises globalNextSyntaxPosition_ before calling the sub-builders so they work one
''' level deeper, and lowers it before returning. The array grows one slot per entry through ReDim
''' Preserve, with each entry's Index matching its slot.
''' </summary>
Module Module1

    Public Function InitializeDFSUtilRootData() As MyCommandItemCollection
        Dim c As New MyCommandItemCollection
        With c
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1
            Dim i As Integer = -1
            ' Every entry here takes this raised value; with the counter at 1 on entry, all eight
            ' sit at position 2 and the nested builders see 2.
            globalNextSyntaxPosition_ += 1

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "View Info"
            .Item(i).Description = "Display information about a namespace root"
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_
            ' View Info is the only entry given an empty Switch; the other commands use bare words
            ' without a leading slash, while Help uses /?.
            .Item(i).Switch = ""
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = Initialize_DFSUtil_Root_Info_Data.InitializeDFSUtilRootInfoData()

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Add Domain"
            .Item(i).Description = "Creates a new domain-based namespace"
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_
            .Item(i).Switch = "adddom"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = Initialize_DFSUtil_Root_AddDom_Data.InitializeDFSUtilRootAddDomData()

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Add Std Alone N"
            .Item(i).Description = "Create a new stand-alone namespace"
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_
            .Item(i).Switch = "addstd"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = Initialize_DFSUtil_Root_AddStd_Data.InitializeDFSUtilRootAddStdData()

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Remove"
            .Item(i).Description = "Remove a namespace"
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_
            .Item(i).Switch = "remove"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = Initialize_DFSUtil_Root_Remove_Data.InitializeDFSUtilRootRemoveData()

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Export N Space"
            .Item(i).Description = "Export the namespace configuration to a file"
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_
            .Item(i).Switch = "export"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = Initialize_DFSUtil_Root_Export_Data.InitializeDFSUtilRootExportData()

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Import N Space"
            .Item(i).Description = "Import a namespace from another namespace or a file"
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_
            .Item(i).Switch = "import"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = Initialize_DFSUtil_Root_Import_Data.InitializeDFSUtilRootImportData()

            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Force Sync"
            .Item(i).Description = "Perform a Forced sync on a target of a namespace"
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_
            .Item(i).Switch = "forcesync"
            .Item(i).Index = i
            .Item(i).SubCommandsCollection = Initialize_DFSUtil_Root_ForceSync_Data.InitializeDFSUtilRootForceSyncData()

            ' Help has no SubCommandsCollection and is flagged to run on double-click.
            i += 1
            ReDim Preserve .Item(i)
            .Item(i).DisplayName = "Help"
            .Item(i).SyntaxPosition = globalNextSyntaxPosition_
            .Item(i).Switch = "/?"
            .Item(i).ExecuteOnDBLClick = True
            .Item(i).Index = i

            ' Lowered after the last sub-builder has run, so the caller's later siblings are
            ' placed at the caller's own depth.
            globalNextSyntaxPosition_ -= 1

            ' Eight entries, indices 0 to 7, give Count 8.
            .Count = i + 1

            Return c
        End With
    End Function
End Module
