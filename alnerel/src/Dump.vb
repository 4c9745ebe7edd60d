''' <summary>
''' Builds the argument table for netsh interface dump. It offers an optional output-file text box
''' whose switch is the "&gt; " redirect, backed by a file-save browse dialog, plus a help entry.
''' Both sit in a fixed two-slot collection.
''' </summary>
Module Interface_Dump
    Public Function InitializeNetshInterfaceDumpData() As MyCommandItemCollection
        Dim result As MyCommandItemCollection, temp As MyCommandItem
        With result
            .Count = 2
            ReDim .Item(1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh interface Dump"
            'netsh interface dump [[>] filename]
            .Item(0).Index = 0
            .Item(0).DisplayName = "Output To File"
            ' The trailing space keeps the redirect sign apart from the file name that follows it.
            .Item(0).Switch = "> "
            .Item(0).InputControlType = InputControlTypeEnum.TextBox
            .Item(0).BrowseDialogType = BrowseDialogTypeStruct.FileSave
            .Item(0).AutoQuote = True
            .Item(0).ConcatenateTextValueToPrevText = True
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            ' Position 7 here and 8 on the help item keep the two ordered one after the other.
            .Item(0).SyntaxPosition = 7
            'help
            temp = New MyCommandItem
            With temp
                .Index = 1
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 8
            End With
            .Item(1) = temp
        End With
        InitializeNetshInterfaceDumpData = result
    End Function
End Module
