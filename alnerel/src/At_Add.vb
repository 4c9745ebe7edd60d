''' <summary>
''' Builds the argument list for one command form as a MyCommandItemCollection: six input entries
''' (computer name, a required time, an interactive check box, two day options that name each other
''' as exclusive, and a required command with a file-open browse), followed by a help entry. Each
''' entry is filled in order from a shared counter, so its Index equals its array slot and its
''' SyntaxPosition is always its index plus two. The array starts with 26 slots, is trimmed after
''' the help entry is stored, and Count is then set to the trimmed size.
''' </summary>
Module At_Add
    Public Function InitializeAtAddData() As MyCommandItemCollection

        Dim RetVal As New MyCommandItemCollection
        ' Room for indexes 0 to 25 is reserved up front, so storing an entry past slot 25 before
        ' the trim below would throw; adding many more entries needs a larger bound here.
        ReDim RetVal.Item(25)
        With RetVal
            .ExtractDataOfSelectedItemOnly = False
            ' -1 lies outside the 0-based indexes given to the entries below, so no entry starts
            ' selected.
            .CurrentlySelectedItemIndex = -1
            .IsEndOfBranch = True
        End With

        Dim Item As New MyCommandItem
        ' counter is raised before each entry, so the first gets index 0; syntaxPosition starts at
        ' 1 and is raised the same way, so Computer Name gets position 2 and Help gets 8.
        Dim counter As Integer = -1
        Dim syntaxPosition As Integer = 1

        ' 1st item "Computer Name"
        Item = InitializeMyCommandItem()
        counter += 1
        syntaxPosition += 1
        With Item
            .Index = counter
            .DisplayName = "Computer Name"
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        RetVal.Item(counter) = Item

        ' 2nd item "Time"
        Item = InitializeMyCommandItem()
        counter += 1
        syntaxPosition += 1
        With Item
            .Index = counter
            .DisplayName = "Time (hh:mm)"
            .IsRequired = True
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        RetVal.Item(counter) = Item

        ' 3rd item "Interactive"
        Item = InitializeMyCommandItem()
        counter += 1
        syntaxPosition += 1
        With Item
            .Index = counter
            .DisplayName = "Interactive"
            .Switch = "/INTERACTIVE"
            .InputControlType = InputControlTypeEnum.CheckBox
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        RetVal.Item(counter) = Item

        '4th item "Do anything /every:..... show anything /next:..."
        Item = InitializeMyCommandItem()
        counter += 1
        syntaxPosition += 1
        With Item
            .Index = counter
            .DisplayName = "Run Every Day(s)"
            .Switch = "/every:"
            ' The two day entries name each other's switch, wrapped in hyphens, in ExclusiveList;
            ' the pairing is symmetric, so changing one switch means changing the other entry's
            ' list as well.
            .ExclusiveList = "-/next:-"
            .ConcatenateTextValueToPrevText = True
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        RetVal.Item(counter) = Item

        '5th item "Do anything/next:... show anything /every:..."
        Item = InitializeMyCommandItem()
        counter += 1
        syntaxPosition += 1
        With Item
            .Index = counter
            .DisplayName = "Run On The Next Occurrence Of Day(s)"
            .Switch = "/next:"
            .ExclusiveList = "-/every:-"
            .ConcatenateTextValueToPrevText = True
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_2_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        RetVal.Item(counter) = Item

        '6th item "command"
        Item = InitializeMyCommandItem()
        counter += 1
        syntaxPosition += 1
        With Item
            .Index = counter
            .DisplayName = "Command"
            .AutoQuote = True
            .IsRequired = True
            .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            .InputControlType = InputControlTypeEnum.TextBox
            .PermanentBgColor = globalItemGroup_3_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        RetVal.Item(counter) = Item

        ' the last item 
        Dim HelpItem As MyCommandItem = Nothing
        counter += 1
        syntaxPosition += 1
        With HelpItem
            .Index = counter
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = syntaxPosition
        End With
        RetVal.Item(counter) = HelpItem
        ' Trims the array from 26 slots to counter + 1, here 7, so no empty slots trail the help
        ' entry; Count below becomes 7 to match.
        ReDim Preserve RetVal.Item(counter)

        ' make the item collection count match the number of entries
        RetVal.Count = counter + 1
        InitializeAtAddData = RetVal

    End Function
End Module
