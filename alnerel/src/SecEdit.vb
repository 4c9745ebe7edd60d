''' <summary>
''' Builds the top-level secedit menu of seven actions, each with a display name, description,
''' switch and syntax position 2. Every item except Help gets a child collection from the matching
''' Initialize...Data function in the sibling SecEdit modules. Only the selected item's data is
''' meant to be taken (ExtractDataOfSelectedItemOnly), and no item starts selected (index -1). Help
''' has no child collection and is a leaf that runs on double-click.
''' </summary>
Module SecEdit
    Public Function InitializeSecEditData() As MyCommandItemCollection
        Dim Result As MyCommandItemCollection
        ' ReDim Item(6) makes seven slots, 0 to 6, matching Count = 7. Adding an action means
        ' raising both numbers and giving the new item the next Index.
        ReDim Result.Item(6)
        Result.Count = 7
        Result.ExtractDataOfSelectedItemOnly = True
        Result.CurrentlySelectedItemIndex = -1
        Result.Item(0).DisplayName = "Configure"
        Result.Item(0).Description = "Configure local computer security by applying the settings stored in a database"
        Result.Item(0).Switch = "/configure"
        ' Every action sits at position 2. The child collections number their options from 3
        ' upward, so each option follows the action switch.
        Result.Item(0).SyntaxPosition = 2
        Result.Item(0).Index = 0
        ' The sub-collection is built right away, so the whole secedit tree exists once this
        ' function returns.
        Result.Item(0).SubCommandsCollection = InitializeSecEditConfigureData()
        Result.Item(1).DisplayName = "Analyze"
        Result.Item(1).Description = "analyze the security settings on a computer by comparing them against the baseline settings in a database"
        Result.Item(1).Switch = "/analyze"
        Result.Item(1).SyntaxPosition = 2
        Result.Item(1).Index = 1
        Result.Item(1).SubCommandsCollection = InitializeSecEditAnalyzeData()


        Result.Item(2).DisplayName = "Import"
        Result.Item(2).Description = "import a security template into a database so that the settings specified in the template can be applied to a system or analyzed against a system"
        Result.Item(2).Switch = "/import"
        Result.Item(2).SyntaxPosition = 2
        Result.Item(2).Index = 2
        Result.Item(2).SubCommandsCollection = InitializeSecEditImportData()


        Result.Item(3).DisplayName = "Export"
        Result.Item(3).Description = "export the security settings stored in the database"
        Result.Item(3).Switch = "/export"
        Result.Item(3).SyntaxPosition = 2
        Result.Item(3).Index = 3
        Result.Item(3).SubCommandsCollection = InitializeSecEditExportData()
        ' Help sets no Description and no SubCommandsCollection. IsLeaf and ExecuteOnDBLClick make
        ' it end the branch at this level.
        Result.Item(4).DisplayName = "Help"
        Result.Item(4).Switch = "/?"
        Result.Item(4).SyntaxPosition = 2
        Result.Item(4).Index = 4
        Result.Item(4).ExecuteOnDBLClick = True
        Result.Item(4).IsLeaf = True

        Result.Item(5).DisplayName = "Validate"
        Result.Item(5).Description = "Validate the syntax of a security template to be imported into a database for analysis or application to a system."
        Result.Item(5).Switch = "/validate"
        Result.Item(5).SyntaxPosition = 2
        Result.Item(5).Index = 5
        Result.Item(5).SubCommandsCollection = InitializeSecEditValidateData()

        Result.Item(6).DisplayName = "Generate RB"
        Result.Item(6).Description = "generate a rollback template with respect to a configuration template"
        Result.Item(6).Switch = "/generaterollback"
        Result.Item(6).SyntaxPosition = 2
        Result.Item(6).Index = 6
        Result.Item(6).SubCommandsCollection = InitializeSecEditGenerateRBData()
        Return Result
    End Function
End Module
