Option Strict On

Module Find  '< Control ID 70 >

#Region " Initialize Data for the selected Control "

    ''' <summary>
    ''' Builds the option list for the find tool. There are five switches, then the search text,
    ''' then the files, then help, stored at indices 0 to 7, so Count is 8.
    ''' </summary>
    Public Function InitializeFindData() As MyCommandItemCollection
        InitializeFindData = New MyCommandItemCollection
        With InitializeFindData

            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            ' -1 is below the first index of 0, so nothing starts selected.
            .CurrentlySelectedItemIndex = -1
            Dim MyItem As New MyCommandItem
            Dim Index As Integer = -1
            ' Raised before each item, so /v gets position 3, the search text 8, the files 9 and
            ' help 10. The text must stay ahead of the files, as the tool reads them in that
            ' order.
            Dim SyntaxPos As Integer = 2

            '   Create items

            ' Switch Item(s)
            ' ------------------------------------------------------------------------------------------------
            '  "/V"	    = Displays all lines NOT containing the specified string.'
            '  "/C" = Displays only the count of lines containing the string.
            '  "/N" = Displays line numbers with the displayed lines.
            '  "/I"	       = Ignores the case of characters when searching for the string.
            '  "/offline"  = Does not skip files with offline attribute set.

            'V -AddItem
            MyItem = Functions.InitializeMyCommandItem()
            Index += 1
            Syntaxpos += 1
            ' No switch here sets DependencyPolicies.
            MyItem.Index = Index : MyItem.DisplayName = "Display All Lines NOT Containing Specified String" : MyItem.Switch = "/v"
            MyItem.InputControlType = InputControlTypeEnum.CheckBox : MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyItem.SyntaxPosition = Syntaxpos

            ReDim Preserve .Item(Index)
            .Item(Index) = MyItem

            'C - Add Item
            MyItem = Functions.InitializeMyCommandItem()
            Index += 1
            Syntaxpos += 1
            MyItem.Index = Index : MyItem.DisplayName = "Display Only Count Of Lines Containing Specified String" : MyItem.Switch = "/c"
            MyItem.InputControlType = InputControlTypeEnum.CheckBox : MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyItem.SyntaxPosition = Syntaxpos

            ReDim Preserve .Item(Index)
            .Item(Index) = MyItem

            'n = AddItem 
            MyItem = Functions.InitializeMyCommandItem()
            Index += 1
            Syntaxpos += 1
            MyItem.Index = Index : MyItem.DisplayName = "Display Line Numbers" : MyItem.Switch = "/n"
            MyItem.InputControlType = InputControlTypeEnum.CheckBox : MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyItem.SyntaxPosition = Syntaxpos

            ReDim Preserve .Item(Index)
            .Item(Index) = MyItem

            'i - AddItem
            MyItem = Functions.InitializeMyCommandItem()
            Index += 1
            Syntaxpos += 1
            MyItem.Index = Index : MyItem.DisplayName = "Ignore Character Case" : MyItem.Switch = "/i"
            MyItem.InputControlType = InputControlTypeEnum.CheckBox : MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyItem.SyntaxPosition = Syntaxpos

            ReDim Preserve .Item(Index)
            .Item(Index) = MyItem

            ' offline / perfect syntax not shown via help documentation 
            MyItem = Functions.InitializeMyCommandItem()
            Index += 1
            Syntaxpos += 1
            MyItem.Index = Index : MyItem.DisplayName = "Dont Skip Files With Offline Attribute" : MyItem.Switch = "/offline"
            MyItem.InputControlType = InputControlTypeEnum.CheckBox : MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyItem.SyntaxPosition = Syntaxpos

            ReDim Preserve .Item(Index)
            .Item(Index) = MyItem


            ' TextBox Item(s)
            ' -------------------------------------------------------------

            '  "stringtofind"       = string of text to be searched.

            ' "[drive:][path]filename"  = Specifies a file or files to search.


            ' String To Find - AddItem, the string is required to be quoted
            MyItem = Functions.InitializeMyCommandItem()
            Index += 1
            Syntaxpos += 1
            ' Required and has no Switch, so only the typed text goes into the command.
            MyItem.Index = Index : MyItem.DisplayName = "Text String To Find" : MyItem.IsRequired = True
            MyItem.InputControlType = InputControlTypeEnum.TextBox
            ' AlwaysQuote rather than the AutoQuote used on paths, because find takes its search
            ' string only inside double quotes, spaces or not.
            MyItem.AlwaysQuote = True
            MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyItem.SyntaxPosition = Syntaxpos

            ReDim Preserve .Item(Index)
            .Item(Index) = MyItem

            'filename - AddItem 
            MyItem = Functions.InitializeMyCommandItem()
            Index += 1
            Syntaxpos += 1
            MyItem.Index = Index : MyItem.DisplayName = "File(s) To Search" : MyItem.IsRequired = True
            ' Single-file FileOpen browsing, though the argument also takes a set of files.
            MyItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            MyItem.InputControlType = InputControlTypeEnum.TextBox
            MyItem.AutoQuote = True
            ' Group 2 colour marks the file input, apart from the group 1 switches and search
            ' text.
            MyItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            MyItem.SyntaxPosition = Syntaxpos

            ReDim Preserve .Item(Index)
            .Item(Index) = MyItem

            ' Help Item
            Dim HitemX As New MyCommandItem
            Index += 1
            Syntaxpos += 1
            HitemX.Index = Index : HitemX.DisplayName = "Help" : HitemX.Switch = "/?" : HitemX.ExecuteOnDBLClick = True
            HitemX.PermanentBgColor = globalHelpItemBackgroundColoR_
            HitemX.IsHelpItem = True : HitemX.SyntaxPosition = Syntaxpos
            ReDim Preserve .Item(Index)
            .Item(Index) = HitemX

            ' Index is 7 here, giving Count 8. Each block must raise Index exactly once.
            .Count = Index + 1
        End With
    End Function
#End Region

End Module
