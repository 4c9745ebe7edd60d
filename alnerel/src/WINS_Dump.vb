''' <summary>
''' Builds the leaf option list for the WINS server dump command. It holds one item that sends the
''' output to a file picked through a save dialog, and one help item, and it is returned fully
''' filled.
''' </summary>
Module WINS_Dump
    Public Function InitializeNetshWINSDumpData() As MyCommandItemCollection
        With InitializeNetshWINSDumpData
            ' Count must match the array size: ReDim .Item(1) gives upper bound 1, so there are
            ' two slots, indexes 0 and 1.
            .Count = 2
            ReDim .Item(1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh WINS Server Dump"

            Dim ii As New MyCommandItem

            ii.Index = 0
            ii.DisplayName = "Output To File"
            ii.Switch = "> "
            ii.InputControlType = InputControlTypeEnum.TextBox
            ii.BrowseDialogType = BrowseDialogTypeStruct.FileSave
            ii.AutoQuote = True
            ii.ConcatenateTextValueToPrevText = True
            ii.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ii.SyntaxPosition = 6

            .Item(0) = ii

            Dim jj As New MyCommandItem

            jj.Index = 1
            jj.DisplayName = "Help"
            jj.Switch = "/?"
            jj.ExecuteOnDBLClick = True
            jj.PermanentBgColor = globalHelpItemBackgroundColoR_
            jj.IsHelpItem = True
            jj.SyntaxPosition = 6

            .Item(1) = jj
        End With
    End Function
End Module
