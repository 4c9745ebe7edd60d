''' <summary>
''' Builds the argument list for the WINS search action: a required record name, optional
''' end-character and case fields, an optional output file and a help entry. The items are numbered
''' 0 to 4 and their syntax positions run 7 to 11. This is one higher than in the other initiate
''' branches, which start at 6. The case combo box maps its labels to "0" and "1". Data is extracted
''' from every item.
''' </summary>
Module WINS_Server_Initiate_Search
    Function InitializeNetshWINSServerInitiateSearchData() As MyCommandItemCollection

        Dim MyCmdItmCol As New MyCommandItemCollection
        With MyCmdItmCol
            .Count = 5
            ' Five slots, indices 0 to 4, matching Count = 5.
            ReDim .Item(4)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server Initiate Search"

            With .Item(0)
                .index = 0
                .DisplayName = "Record Name"
                .Switch = "name="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                ' The record name is the only required field here. The end character, case and
                ' file fields may all be left empty.
                .isRequired = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' The first argument starts at position 7 rather than 6.
                .syntaxposition = 7
            End With

            With .Item(1)
                .index = 1
                .DisplayName = "End Char"
                .Switch = "endchar="
                .InputControlType = InputControlTypeEnum.TextBox
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .syntaxposition = 8
            End With

            With .Item(2)
                .index = 2
                .DisplayName = "Case"
                .Switch = "case="
                .InputControlType = InputControlTypeEnum.ComboBox
                .AutoQuote = True
                .ComboBoxItems.Count = 2
                ' Two combo entries, matching the Count of 2 set just above. The default, ignore
                ' case, is listed first and holds "0".
                ReDim .ComboBoxItems.Item(1)
                .ComboBoxItems.Item(0).DisplayName = "Ignore name case (Default)"
                .ComboBoxItems.Item(0).Switch = "0"
                .ComboBoxItems.Item(1).DisplayName = "Use name case"
                .ComboBoxItems.Item(1).Switch = "1"
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .syntaxposition = 9
            End With


            With .Item(3)
                .index = 3
                .DisplayName = "File Name"
                .Switch = "file="
                .InputControlType = InputControlTypeEnum.TextBox
                ' The output file uses a save dialog and has no isRequired flag, so it is
                ' optional, unlike the file fields of export and import.
                .BrowseDialogType = BrowseDialogTypeStruct.FileSave
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .ConcatenateTextValueToPrevText = True
                .AutoQuote = True
                .syntaxposition = 10
            End With

            With .Item(4)
                .index = 4
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Help comes last, at position 11.
                .syntaxposition = 11
            End With
        End With

        Return MyCmdItmCol

    End Function

End Module
