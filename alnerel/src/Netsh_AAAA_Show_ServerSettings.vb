''' <summary>
''' Builds the option list for the ServerSettings show command, holding an output-to-file entry and
''' a help entry. It is filled in the function's own return variable and marks the end of its
''' branch. Apart from ParentName, it matches the connection request policies list field for field.
''' </summary>
Module Netsh_AAAA_Show_ServerSettings


    Public Function InitializeNetshAAAAShowServerSettingsData() As MyCommandItemCollection
        With InitializeNetshAAAAShowServerSettingsData
            .Count = 2
            ' ReDim uses Count - 1 as the upper bound, so Count 2 yields slots 0 and 1.
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh AAAA Show ServerSettings"
            With .Item(0)
                .Index = 0
                .DisplayName = "Output To File"
                ' This switch and the file path typed into the text box are marked to be joined,
                ' with the path auto-quoted and picked through a save-file dialog.
                .Switch = "> "
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.FileSave
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
            With .Item(1)
                .Index = 1
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Help sits at position 8, after the output redirection at 7, and is flagged as
                ' the help item with its own background colour.
                .SyntaxPosition = 8
            End With

        End With
    End Function

End Module
