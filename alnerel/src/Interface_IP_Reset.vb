''' <summary>
''' Builds the argument table for netsh interface ip reset: an optional log-file text box with a
''' file-save dialog and auto-quoting, and a help entry. Both sit in a fixed two-slot collection.
''' </summary>
Module Interface_IP_Reset
    Public Function InitializeNetshInterfaceIPResetData() As MyCommandItemCollection
        Dim result As MyCommandItemCollection, temp As MyCommandItem
        With result
            .Count = 2
            ReDim .Item(1)
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh interface ip reset"
            'netsh in ip reset [logfile <filename>]

            .Item(0).Index = 0
            .Item(0).DisplayName = "File Name"
            ' The file item does not set IsRequired, unlike the name items in the add and delete
            ' tables.
            .Item(0).Switch = "logfile="
            .Item(0).InputControlType = InputControlTypeEnum.TextBox
            .Item(0).PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .Item(0).ConcatenateTextValueToPrevText = True
            .Item(0).AutoQuote = True
            .Item(0).BrowseDialogType = BrowseDialogTypeStruct.FileSave
            .Item(0).SyntaxPosition = 6
            '               (* if no file specified, default name resetlog.txt in current dir *)
            'help
            temp = New MyCommandItem
            With temp
                .Index = 1
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                ' Help takes position 10, after the file item's 6.
                .SyntaxPosition = 10
            End With
            .Item(1) = temp
        End With
        InitializeNetshInterfaceIPResetData = result
    End Function
End Module
