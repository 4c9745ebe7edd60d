''' <summary>
''' Builds the option list shown under the connection_request_policies show command, with one entry
''' that sends output to a file and one help entry. The collection is filled in the function's own
''' return variable. It is marked as the end of its branch, so no deeper level follows it.
''' </summary>
Module Netsh_AAAA_Show_ConReqPolicies

    Public Function InitializeNetshAAAAShowConReqPoliciesData() As MyCommandItemCollection
        With InitializeNetshAAAAShowConReqPoliciesData
            .Count = 2
            ' Count is set first so that the ReDim can size the array from it: Count 2 gives
            ' indices 0 and 1.
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh AAAA Show connection_request_policies"
            With .Item(0)
                .Index = 0
                .DisplayName = "Output To File"
                ' The typed file path is flagged to be joined to this switch text, quoted
                ' automatically and chosen through a save-file dialog.
                .Switch = "> "
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.FileSave
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Position 7 places the redirection before the help switch at position 8.
                .SyntaxPosition = 7
            End With
            With .Item(1)
                .Index = 1
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 8
            End With

        End With
    End Function

End Module
