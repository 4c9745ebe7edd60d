''' <summary>
''' Builds the leaf options for deleting a share: a required, folder-browsable path text box, a
''' fixed /delete checkbox and a help item. Each call returns a new three-item collection.
''' </summary>
Module Net_Share_Delete
    Public Function InitializeNetShareDeleteData() As MyCommandItemCollection
        InitializeNetShareDeleteData = Nothing
        With InitializeNetShareDeleteData
            .Count = 3
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Net Share"

            'net share <computername>
            .Item(0).Index = 0
            .Item(0).DisplayName = "Share/device/Path"
            .Item(0).InputControlType = InputControlTypeEnum.TextBox
            .Item(0).BrowseDialogType = BrowseDialogTypeStruct.Folder
            .Item(0).AutoQuote = True
            .Item(0).IsRequired = True
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(0).SyntaxPosition = 4

            'net share /delete
            .Item(1).Index = 1
            .Item(1).DisplayName = "Delete"
            .Item(1).Switch = "/delete"
            ' /delete starts ticked both in the list view and as a checkbox, and it is flagged
            ' read-only and required. No other checkbox in these collections starts ticked.
            .Item(1).IsCheckedInListview = True
            .Item(1).IsChecked = True
            .Item(1).InputControlType = InputControlTypeEnum.CheckBox
            .Item(1).IsReadOnly = True
            .Item(1).IsRequired = True
            .Item(1).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(1).SyntaxPosition = 5

            'net share help
            .Item(2).Index = 2
            .Item(2).DisplayName = "Help"
            .Item(2).Switch = "help"
            .Item(2).ExecuteOnDBLClick = True
            .Item(2).PermanentBgColor = globalHelpItemBackgroundColoR_
            .Item(2).IsHelpItem = True
            ' Help sits at SyntaxPosition 2, before the path at 4 and /delete at 5.
            .Item(2).SyntaxPosition = 2

        End With
    End Function
End Module
