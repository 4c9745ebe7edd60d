Module Routing_IPX_Dump
    ''' <summary>
    ''' Builds the leaf for dumping the settings. It offers an optional output file and a help
    ''' entry.
    ''' </summary>
    Function InitializeNetshRoutingIPXDumpData() As MyCommandItemCollection
        With InitializeNetshRoutingIPXDumpData
            ' Upper bound 1 gives two slots, which matches Count = 2.
            ReDim .Item(1)  'index starts from zer0
            .Count = 2  'items count
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1
            .ParentName = "Netsh interface portproxy Dump"

            Dim item1, item2 As New MyCommandItem

            '__________________ themed display line
            'define first item
            With item1
                .Index = 0  'the index number does not specify columns, but rather it acts purely as a unique identifier
                .DisplayName = "Output To File"
                ' "> " is the shell redirection operator. Its trailing space keeps it apart from
                ' the path, which the save dialog fills in. The item is not marked required, so
                ' the command can be built with no file.
                .Switch = "> "
                .InputControlType = InputControlTypeEnum.TextBox   'textbox
                .BrowseDialogType = BrowseDialogTypeStruct.FileSave
                .AutoQuote = True
                .ConcatenateTextValueToPrevText = True
                .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                .SyntaxPosition = 7
            End With
            .Item(0) = item1

            '######################################################################
            'seperator
            '######################################################################
            'define last item
            With item2
                .Index = 1  'the index number does not specify columns, but rather it acts purely as a unique identifier
                .DisplayName = "Help"
                .Switch = "/?"
                .ExecuteOnDBLClick = True
                .PermanentBgColor = globalHelpItemBackgroundColoR_
                .IsHelpItem = True
                .SyntaxPosition = 8 'return the last available syntax position number + 1
            End With
            .Item(1) = item2

        End With
    End Function

End Module
