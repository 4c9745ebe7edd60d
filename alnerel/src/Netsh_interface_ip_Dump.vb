Module Netsh_interface_ip_Dump
    ''' <summary>
    ''' This builder sizes the array up front and sets Index and SyntaxPosition by hand instead of
    ''' counting. When an item is added, Count, the ReDim bound, the fixed indices and the positions
    ''' must all be updated together.
    ''' </summary>
    Public Function InitializeNetshInterfaceIPDumpData() As MyCommandItemCollection
        ''========Executable Command Structure====================
        'netsh interface ip dump

        ''========Parameters Description===========================
        'Remarks
        '  -Specify an output file as a weblink to input a blank line between the commands in the dump file.
        '  -Accepts a path name, such as dir1\dir2\filename.
        Dim tempCommandObj As New MyCommandItemCollection
        ' Count = 2 matches ReDim Item(1), which gives slots 0 and 1.
        tempCommandObj.Count = 2
        ReDim tempCommandObj.Item(1)
        tempCommandObj.ExtractDataOfSelectedItemOnly = False
        tempCommandObj.IsEndOfBranch = True
        tempCommandObj.CurrentlySelectedItemIndex = -1
        tempCommandObj.ParentName = "Netsh Interface IP Dump"

        '--------------------
        Dim tempCommandItem As New MyCommandItem
        '--------------------
        tempCommandItem.Index = 0
        tempCommandItem.DisplayName = "Output To File"
        ' The switch is the output redirection operator. The path that is typed or picked in the
        ' save dialog follows it.
        tempCommandItem.Switch = "> "
        tempCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tempCommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileSave
        tempCommandItem.AutoQuote = True
        tempCommandItem.ConcatenateTextValueToPrevText = True
        tempCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' These positions are fixed at 7 and 8, not counted up from 5 as in the other builders.
        tempCommandItem.SyntaxPosition = 7

        tempCommandObj.Item(0) = tempCommandItem
        '============SAME ITEM GROUP End=========================
        '--------------------
        Dim helpCommandItem As New MyCommandItem
        helpCommandItem.Index = 1
        helpCommandItem.DisplayName = "Help"
        helpCommandItem.Switch = "/?"
        helpCommandItem.ExecuteOnDBLClick = True
        helpCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        helpCommandItem.IsHelpItem = True
        helpCommandItem.SyntaxPosition = 8
        tempCommandObj.Item(1) = helpCommandItem

        InitializeNetshInterfaceIPDumpData = tempCommandObj
    End Function
End Module
