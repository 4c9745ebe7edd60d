' Builds the fixed two-entry option list for the 6to4 dump command: an output-file entry and a
' help entry, returned as one collection. The array is sized once from Count rather than grown per
' entry. Adding an entry means raising Count and giving the new entry the next Index and
' SyntaxPosition.
Option Explicit On 
Option Compare Binary

Module IPv6_6to4_Dump
    Public Function InitializeNetshInterfaceIPv66to4DumpData() As MyCommandItemCollection
        'Netsh interface ipv6 6to4 dump
        Dim R As New MyCommandItemCollection
        With R
            .Count = 2
            ' Count 2 gives slots 0 and 1, which match the two assignments below.
            ReDim .Item(.Count - 1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh interface ipv6 6to4 Dump"
            Dim CI As New MyCommandItem
            CI.Index = 0
            CI.DisplayName = "Output To File"
            ' The switch is the shell redirection operator, so the dump output goes to the file
            ' path picked in the save dialog.
            CI.Switch = "> "
            CI.InputControlType = InputControlTypeEnum.TextBox
            CI.BrowseDialogType = BrowseDialogTypeStruct.FileSave
            CI.AutoQuote = True
            CI.ConcatenateTextValueToPrevText = True
            CI.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            CI.SyntaxPosition = 7
            .Item(0) = CI
            Dim HelpCI As New MyCommandItem
            HelpCI.Index = 1
            HelpCI.DisplayName = "Help"
            HelpCI.Switch = "/?"
            HelpCI.ExecuteOnDBLClick = True
            HelpCI.PermanentBgColor = globalHelpItemBackgroundColoR_
            HelpCI.IsHelpItem = True
            HelpCI.SyntaxPosition = 8
            .Item(1) = HelpCI
        End With
        Return R
    End Function
End Module
