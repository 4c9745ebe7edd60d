''' <summary>
''' Builds the leaf option list for adding a file entry, nine items in all. Slots 0 to 2 come from
''' the shared server, user and password initializers. Slots 3 to 7 are required values with no
''' Switch, ordered by SyntaxPosition 6 to 10, and slot 8 is Help at 11. Two of the values are combo
''' boxes whose entries pair a shown word with the text "1" or "0".
''' </summary>
Module IIS_Extensions_AddFile

    Public Function InitializeIISExtensionsAddFileData() As MyCommandItemCollection
        InitializeIISExtensionsAddFileData = New MyCommandItemCollection
        With InitializeIISExtensionsAddFileData
            ' Count 9 makes ReDim create slots 0 to 8.
            .Count = 9
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            'Shared switches below:
            .Item(0) = _IIS_Server_Switch.InitializeIISServerSharedSwitchData
            .Item(1) = _IIS_User_Shared_Switch.InitializeIISUserSharedSwitchData
            .Item(2) = _IIS_Password_Shared_Switch.InitializeIISPasswordSharedSwitchData

            'File Path
            .Item(3) = New MyCommandItem
            ' File Path is auto-quoted and chosen through a file-open browse dialog.
            With .Item(3)
                .Index = 3
                .DisplayName = "File Path"
                .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 6
            End With

            'Access 
            .Item(4) = New MyCommandItem
            With .Item(4)
                .Index = 4
                .DisplayName = "Access"
                ' ComboBoxItems uses the same Count-then-ReDim pattern as the outer collection:
                ' Count 2 gives entries 0 and 1.
                .ComboBoxItems.Count = 2
                ReDim .ComboBoxItems.Item(.ComboBoxItems.Count - 1)
                ' "Enable" is paired with "1" and "Disable" with "0".
                .ComboBoxItems.Item(0).DisplayName = "Enable"
                .ComboBoxItems.Item(0).Switch = "1"
                .ComboBoxItems.Item(1).DisplayName = "Disable"
                .ComboBoxItems.Item(1).Switch = "0"

                ' This combo sets AutoQuote, while the later Delete From Restriction List combo
                ' does not.
                .InputControlType = InputControlTypeEnum.ComboBox
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With

            'ID
            .Item(5) = New MyCommandItem
            ' ID sets no AutoQuote and no browse dialog.
            With .Item(5)
                .Index = 5
                .DisplayName = "ID"

                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 8
            End With


            ' Delete From Restriction List 
            .Item(6) = New MyCommandItem

            ' "Yes" pairs with "1" and "No" with "0", the same values Access uses for Enable and
            ' Disable; this combo leaves AutoQuote unset.
            With .Item(6)
                .Index = 6
                .DisplayName = "Delete From Restriction List"

                .InputControlType = InputControlTypeEnum.ComboBox
                .ComboBoxItems.Count = 2
                ReDim .ComboBoxItems.Item(.ComboBoxItems.Count - 1)
                .ComboBoxItems.Item(0).DisplayName = "Yes"
                .ComboBoxItems.Item(0).Switch = "1"
                .ComboBoxItems.Item(1).DisplayName = "No"
                .ComboBoxItems.Item(1).Switch = "0"

                .IsRequired = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 9


            End With

            ' Short Description 
            .Item(7) = New MyCommandItem
            ' Short Description is required and auto-quoted, like File Path.
            With .Item(7)
                .Index = 7
                .DisplayName = "Short Description"

                .InputControlType = InputControlTypeEnum.TextBox
                .IsRequired = True
                .AutoQuote = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 10
            End With

            .Item(8) = New MyCommandItem

            'Help 
            With .Item(8)
                .Index = 8
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 11
            End With

        End With
    End Function

End Module
