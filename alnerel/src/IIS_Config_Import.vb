''' <summary>
''' Builds the option list that the Import entry of IIS_Config places under itself, as a leaf of
''' eleven items. Ready-made items from the shared server, user and password initializers fill slots
''' 0 to 2. Slots 3 to 9 are built here, and Help takes the last slot. Each Index set here equals
''' its array slot. SyntaxPosition runs from 6 to 13 across the locally built items, one past the 5
''' that the parent Config items use.
''' </summary>
Module IIS_Config_Import

    Public Function InitializeIISConfigImportData() As MyCommandItemCollection
        InitializeIISConfigImportData = New MyCommandItemCollection
        With InitializeIISConfigImportData
            ' Count is set first because ReDim derives the upper bound from it: Count 11 gives
            ' .Item(0) through .Item(10). Adding an item means raising this value and filling the
            ' new slot.
            .Count = 11
            ReDim .Item(.Count - 1)
            ' This is False here, while the parent collection sets True so that a click
            ' repopulates the node with the selected item only.
            .ExtractDataOfSelectedItemOnly = False
            ' Marks a leaf: no item in this list sets SubCommandsCollection, unlike the parent's
            ' items.
            .IsEndOfBranch = True
            ' -1 lies outside 0..Count-1, so no item starts out selected.
            .CurrentlySelectedItemIndex = -1

            'Shared switches below:
            .Item(0) = _IIS_Server_Switch.InitializeIISServerSharedSwitchData
            .Item(1) = _IIS_User_Shared_Switch.InitializeIISUserSharedSwitchData
            .Item(2) = _IIS_Password_Shared_Switch.InitializeIISPasswordSharedSwitchData
            .Item(3) = New MyCommandItem

            'Decrypt Password 
            With .Item(3)
                .Index = 3
                .DisplayName = "Decrypt Password"
                .Switch = "/d"
                ' IsPassword is set on this item only, among the items built in this list.
                .IsPassword = True
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 6
            End With

            'Configuration File 
            .Item(4) = New MyCommandItem
            With .Item(4)
                .Index = 4
                .DisplayName = "Configuration File"
                .Switch = "/f"
                ' Required and auto-quoted, with a file-open browse dialog; the two metabase paths
                ' that follow use Folder instead.
                .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With

            'Source Metabase Path
            .Item(5) = New MyCommandItem

            With .Item(5)
                .Index = 5
                .DisplayName = "Source Metabase Path"
                .Switch = "/sp"
                .BrowseDialogType = BrowseDialogTypeStruct.Folder
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8
            End With

            'Destination Metabase Path 
            .Item(6) = New MyCommandItem
            With .Item(6)
                .Index = 6
                .DisplayName = "Destination Metabase Path"
                .Switch = "/dp"
                .BrowseDialogType = BrowseDialogTypeStruct.Folder
                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 9
            End With

            'Inherited Settings
            .Item(7) = New MyCommandItem
            ' The three check boxes set neither IsRequired nor AutoQuote; together with Decrypt
            ' Password they are the non-Help items built here that are not required.
            With .Item(7)
                .Index = 7
                .DisplayName = "Import Inherited Settings"
                .Switch = "/inherited"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 10
            End With

            'Child Node Config

            .Item(8) = New MyCommandItem
            With .Item(8)
                .Index = 8
                .DisplayName = "Import Child Node Config"
                .Switch = "/children"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 11
            End With

            'Merge 
            .Item(9) = New MyCommandItem
            With .Item(9)
                .Index = 9
                .DisplayName = "Merge Imported With Existing"
                .Switch = "/merge"
                .InputControlType = InputControlTypeEnum.CheckBox
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 12
            End With

            .Item(10) = New MyCommandItem

            'Help 
            With .Item(10)
                .Index = 10
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 13
            End With

        End With
    End Function

End Module
