' Builds the portproxy dump node as the function's own return value, with two items, an
' output-file option and help, rather than writing into the shared tree.
Imports System.Drawing
Module PortProxy_Dump

#Region "Netsh Initializations netsh Interface PortProxy Dump Data"
    Function InitializeNetshInterfacePortProxyDumpData() As MyCommandItemCollection


        With InitializeNetshInterfacePortProxyDumpData
            .Count = 2
            ' ReDim to upper bound 2 - 1 = 1 gives slots 0 and 1, matching Count = 2.
            ReDim .Item(2 - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh interface portproxy Dump"
        End With

        'create instants of MyCommandItem class to hold data for each sub item for netsh interface portproxy dump

        'sub command 0
        With InitializeNetshInterfacePortProxyDumpData.Item(0)
            .Index = 0
            .DisplayName = "Output To File"
            ' The switch is the shell's ">" redirection, so the path entered after it receives the
            ' dump output; a save-file dialog supplies that path.
            .Switch = "> "
            .InputControlType = InputControlTypeEnum.TextBox
            .BrowseDialogType = BrowseDialogTypeStruct.FileSave
            .AutoQuote = True
            .ConcatenateTextValueToPrevText = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = 7
        End With

        ' The help item sits at position 8, right after the output option's 7.
        With InitializeNetshInterfacePortProxyDumpData.Item(1)
            .Index = 1
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = 8
        End With

    End Function

#End Region

End Module
