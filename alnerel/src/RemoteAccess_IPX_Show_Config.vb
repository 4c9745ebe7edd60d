' Builds the leaf parameter level for IPX show config: an output-to-file text box with a save-file
' browse dialog, plus help. Positions are 7 and 8.
Option Strict Off
Option Explicit On

Module RemoteAccess_IPX_Show_Config

Public Function InitializeNetshRemoteAccessIPXShowConfigData() As MyCommandItemCollection

    With InitializeNetshRemoteAccessIPXShowConfigData

        .Count = 2
        ReDim .Item(1)

        .ExtractDataOfSelectedItemOnly = False
        .IsEndOfBranch = True
        .CurrentlySelectedItemIndex = -1

        .ParentName = "Netsh RemoteAccess ipx show config"

        With .Item(0)
            '        config [> <file>]
            .Index = 0
            .DisplayName = "Output To File"
            ' "> " is the shell redirection form from the syntax above. The chosen file name
            ' follows it.
            .Switch = "> "
            .InputControlType = InputControlTypeEnum.TextBox
            ' FileSave lets the user pick a target file instead of typing the path.
            .BrowseDialogType = BrowseDialogTypeStruct.FileSave

            .AutoQuote = True
            ' IsRequired is not set on this entry, unlike the value entries of the IPX set leaves.
            .ConcatenateTextValueToPrevText = True

            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7

        End With

        With .Item(1)
            .Index = 1
            'Help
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
