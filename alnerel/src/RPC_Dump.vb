' Builds the fixed two-entry leaf list for the RPC dump command: an output file entry and a help
' entry that runs on double click, both gathered together rather than by single selection, at
' fixed syntax positions 4 and 5.
Option Strict Off
Option Explicit On

Module RPC_Dump
    Function InitializeNetshRPCDumpData() As MyCommandItemCollection
        Dim dump_subnet As MyCommandItemCollection
        dump_subnet.Count = 2
        ReDim dump_subnet.Item(1)
        dump_subnet.ExtractDataOfSelectedItemOnly = False
        dump_subnet.IsEndOfBranch = True
        dump_subnet.CurrentlySelectedItemIndex = -1
        dump_subnet.ParentName = "Netsh RPC Dump"

        Dim filename2 As MyCommandItem
        filename2.Index = 0
        filename2.DisplayName = "Output To File"
        ' The switch is a redirect sign followed by a space; the file name can come from a
        ' save-file browse dialog, and AutoQuote and ConcatenateTextValueToPrevText are both set
        ' on it.
        filename2.Switch = "> "
        filename2.InputControlType = InputControlTypeEnum.TextBox
        filename2.BrowseDialogType = BrowseDialogTypeStruct.FileSave
        filename2.AutoQuote = True
        filename2.ConcatenateTextValueToPrevText = True
        filename2.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' IsRequired is left unset on the file entry, unlike the subnet entries of the add and
        ' delete lists.
        filename2.SyntaxPosition = 4
        dump_subnet.Item(0) = filename2

        Dim help As MyCommandItem
        help.Index = 1
        help.DisplayName = "Help"
        help.Switch = "/?"
        help.ExecuteOnDBLClick = True
        help.PermanentBgColor = globalHelpItemBackgroundColoR_
        help.IsHelpItem = True
        help.SyntaxPosition = 5
        dump_subnet.Item(1) = help

        InitializeNetshRPCDumpData = dump_subnet
    End Function

End Module
