''' <summary>
''' Builds the detail list for the remote_access_policies command: a two-slot collection holding a
''' file-output entry and a help entry, each with its own switch, color and syntax position.
''' </summary>
Module Netsh_AAAA_Show_RemAccPolicies

    ''' <summary>
    ''' Detail entries for remote_access_policies, with the same two-slot layout as the other detail
    ''' lists.
    ''' </summary>
    Public Function InitializeNetshAAAAShowRemAccPoliciesData() As MyCommandItemCollection
        With InitializeNetshAAAAShowRemAccPoliciesData
            .Count = 2
            ' Count - 1 is the upper bound, so Count = 2 yields Item(0) and Item(1).
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' Starts at -1, outside the valid slot range 0 to 1, so neither entry begins as the
            ' selected one.
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh AAAA Show remote_access_policies"
            With .Item(0)
                .Index = 0
                .DisplayName = "Output To File"
                .Switch = "> "
                .InputControlType = InputControlTypeEnum.TextBox
                .BrowseDialogType = BrowseDialogTypeStruct.FileSave
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True

                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                ' Syntax positions 7 and 8 put the output entry ahead of help, the same order used
                ' for connection_request_policies.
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
