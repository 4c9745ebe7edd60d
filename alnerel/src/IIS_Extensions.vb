''' <summary>
''' Builds the top-level menu of Web service extension commands as a collection of twelve entries.
''' Each entry carries a switch, display text and a child collection built by a separate function.
''' The child builders are all called here, one after another, so the whole subtree exists when this
''' function returns. Every entry sits at SyntaxPosition 5 and the collection is flagged to extract
''' only the selected item, so the entries act as alternatives for a single slot.
''' </summary>
Module IIS_Extensions 'FINISHED
    Public Function InitializeIISExtensionsData() As MyCommandItemCollection
        Dim MyInitialCmdsColl As MyCommandItemCollection
        ' Must equal the number of entries filled below; ReDim takes TotalCmds - 1 = 11 as the
        ' upper bound, giving slots 0 through 11, and any use of slot 12 would throw.
        Const TotalCmds = 12

        'Initialize Extensions Protocol Item 
        With MyInitialCmdsColl
            ReDim .Item(TotalCmds - 1)
            ' Count mirrors the array length of 12 and has to be raised together with TotalCmds
            ' when an entry is added.
            .Count = TotalCmds
            .ExtractDataOfSelectedItemOnly = True
            ' Starts with no valid selection, since -1 lies outside slots 0 through 11.
            .CurrentlySelectedItemIndex = -1

            .Item(0).DisplayName = "Add dependency"
            .Item(0).Description = "Add a dependency between an application and one or more Web service extensions"
            .Item(0).Switch = "/adddep"
            .Item(0).SyntaxPosition = 5
            ' Each Index repeats the entry's own array slot, so inserting an entry means shifting
            ' every later Index as well as raising TotalCmds.
            .Item(0).Index = 0
            ' The child collection comes from its own builder function, which supplies the options
            ' offered once this command is chosen.
            .Item(0).SubCommandsCollection = InitializeIISExtensionsAddDependencyData()

            .Item(1).DisplayName = "Add file"
            .Item(1).Description = "Add a file to the Web service extension restriction list "
            .Item(1).Switch = "/addfile"
            .Item(1).SyntaxPosition = 5
            .Item(1).Index = 1
            .Item(1).SubCommandsCollection = InitializeIISExtensionsAddFileData()

            .Item(2).DisplayName = "Disable ext"
            ' This entry and Enable ext fill FullName instead of Description, so their Description
            ' keeps its default value.
            .Item(2).FullName = "Disable Extension"
            .Item(2).Switch = "/disext"
            .Item(2).SyntaxPosition = 5
            .Item(2).Index = 2
            .Item(2).SubCommandsCollection = InitializeIISExtensionsDisableExtensionData()

            .Item(3).DisplayName = "Disable file"
            .Item(3).Description = "disables a Web service extension file in the Web service extension restriction list (WebSvcExtRestrictionList) property"
            .Item(3).Switch = "/disfile"
            .Item(3).SyntaxPosition = 5
            .Item(3).Index = 3
            .Item(3).SubCommandsCollection = InitializeIISExtensionsDisableFileData()

            .Item(4).DisplayName = "Enable app"
            .Item(4).Description = "Enable an application in the Application Dependencies metabase property"
            .Item(4).Switch = "/enapp"
            .Item(4).SyntaxPosition = 5
            .Item(4).Index = 4
            .Item(4).SubCommandsCollection = InitializeIISExtensionsEnableApplicationData()

            .Item(5).DisplayName = "Enable ext"
            .Item(5).FullName = "Enable a Web service extension"
            .Item(5).Switch = "/enext"
            .Item(5).SyntaxPosition = 5
            .Item(5).Index = 5
            .Item(5).SubCommandsCollection = InitializeIISExtensionsEnableExtensionData()

            .Item(6).DisplayName = "Enable file"
            .Item(6).Description = "Enable a Web service extension file in the Web service extension restriction list (WebSvcExtRestrictionList) property"
            .Item(6).Switch = "/enfile"
            .Item(6).SyntaxPosition = 5
            .Item(6).Index = 6
            .Item(6).SubCommandsCollection = InitializeIISExtensionsEnableFileData()

            .Item(7).DisplayName = "List app"
            .Item(7).Description = "List applications in the Application Dependencies metabase property"
            .Item(7).Switch = "/listapp"
            .Item(7).SyntaxPosition = 5
            .Item(7).Index = 7
            ' Only the three list commands in slots 7, 8 and 9 set ExecuteOnDBLClick.
            .Item(7).ExecuteOnDBLClick = True
            .Item(7).SubCommandsCollection = InitializeIISExtensionsListApplicationData()

            .Item(8).DisplayName = "List ext"
            .Item(8).Description = "List Web service extension IDs for all defined Web service extensions"
            .Item(8).Switch = "/listext"
            .Item(8).SyntaxPosition = 5
            .Item(8).Index = 8
            .Item(8).ExecuteOnDBLClick = True
            .Item(8).SubCommandsCollection = InitializeIISExtensionsListExtensionData()

            .Item(9).DisplayName = "List file"
            .Item(9).Description = "List Web service extension files for all defined Web service extensions"
            .Item(9).Switch = "/listfile"
            .Item(9).SyntaxPosition = 5
            .Item(9).Index = 9
            .Item(9).ExecuteOnDBLClick = True
            .Item(9).SubCommandsCollection = InitializeIISExtensionsListFileData()

            .Item(10).DisplayName = "Remove dep"
            .Item(10).Description = "remove a dependency between an application and one or more Web service extensions"
            .Item(10).Switch = "/rmdep"
            .Item(10).SyntaxPosition = 5
            .Item(10).Index = 10
            .Item(10).SubCommandsCollection = InitializeIISExtensionsRemoveDependencyData()

            .Item(11).DisplayName = "Remove file"
            .Item(11).Description = "remove a Web service extension file in the Web service extension restriction list (WebSvcExtRestrictionList) property"
            .Item(11).Switch = "/rmfile"
            .Item(11).SyntaxPosition = 5
            .Item(11).Index = 11
            ' The last slot, 11, is TotalCmds - 1; a thirteenth entry would need TotalCmds raised
            ' first.
            .Item(11).SubCommandsCollection = InitializeIISExtensionsRemoveFileData()
        End With
        Return MyInitialCmdsColl
    End Function
End Module
