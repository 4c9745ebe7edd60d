Module IIS_Config

    ''' <summary>
    ''' Top-level list of the configuration sub-commands. Each item opens its own option list
    ''' through SubCommandsCollection.
    ''' </summary>
    Public Function InitializeIISConfigData() As MyCommandItemCollection
        InitializeIISConfigData = New MyCommandItemCollection
        With InitializeIISConfigData
            ' Four slots, 0 to 3, to match Count = 4.
            ReDim .Item(3)
            .Count = 4
            'When user clicks any item, it will repopulate the node with the selected item only 
            .ExtractDataOfSelectedItemOnly = True
            .CurrentlySelectedItemIndex = -1

            'Summary: Copies configuration of local server to command line 
            .Item(0).DisplayName = "Copy"
            .Item(0).Switch = "/copy"
            ' All four sub-commands share position 5 because only one of them is used at a time.
            .Item(0).SyntaxPosition = 5
            .Item(0).Index = 0
            .Item(0).SubCommandsCollection = IIS_Config_Copy.InitializeIISConfigCopyData


            'Summary: Saves out the config command line to the specified filename 
            .Item(1).DisplayName = "Export"
            .Item(1).Switch = "/export"
            .Item(1).SyntaxPosition = 5
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = IIS_Config_Export.InitializeIISConfigExportData

            'Summary: Loads the config command line from the specified file and imports the part of command line.  
            .Item(2).DisplayName = "Import"
            .Item(2).Switch = "/import"
            .Item(2).SyntaxPosition = 5
            .Item(2).Index = 2
            .Item(2).SubCommandsCollection = IIS_Config_Import.InitializeIISConfigImportData

            'Summary: Saves configuration changes to the disk.  
            .Item(3).DisplayName = "Save"
            .Item(3).Switch = "/save"
            .Item(3).SyntaxPosition = 5
            .Item(3).Index = 3
            ' Only Save runs on double click, because its option list holds just the shared
            ' switches and Help.
            .Item(3).ExecuteOnDBLClick = True
            .Item(3).SubCommandsCollection = IIS_Config_Save.InitializeIISConfigSaveData

        End With
    End Function

End Module
