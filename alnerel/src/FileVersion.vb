' Builds the option list for a file-listing command: seven checkbox switches, one path text box
' and a Help entry, returned as a new MyCommandItemCollection. Each entry is made the same way:
' bump both counters, fill in a MyCommandItem, grow the Item array by one and store the entry in
' the new slot. The counters are shared by all entries, so their order decides both the array
' index and the SyntaxPosition. Count is set only at the end, after the last entry is stored.
Option Strict On

Module FileVersion '< Control ID 158 >

#Region " Initialize Data for the selected Control "

    ''' <summary>
    ''' Each call returns a freshly built collection, so changes a caller makes to one result are
    ''' not seen by a later call.
    ''' </summary>
    Public Function InitializeFileVersionData() As MyCommandItemCollection
        InitializeFileVersionData = New MyCommandItemCollection
        With InitializeFileVersionData
            .ExtractDataOfSelectedItemOnly = False
            .CurrentlySelectedItemIndex = -1
            .IsEndOfBranch = True
            Dim MyItem As New MyCommandItem
            ' Index starts at -1 so the first pre-increment gives 0, which keeps each item's Index
            ' equal to its slot in Item.
            Dim Index As Integer = -1
            ' Starting at 1 gives the first switch SyntaxPosition 2; FileCompare and Find start at
            ' 2, so their first switch gets 3.
            Dim SyntaxPos As Integer = 1

            'A Add Switch Command(s)
            'B Add Switch Command(s)

            'A - AddItem 
            'No useful info found
            MyItem = Functions.InitializeMyCommandItem()
            ' Both counters rise before the fields are set, and every entry below repeats this
            ' step; skipping it in one block would leave two items sharing a slot and a position.
            Index += 1
            Syntaxpos += 1
            MyItem.Index = Index : MyItem.DisplayName = "Display Files In Specified Directory And All Sub-directories" : MyItem.Switch = "/s"
            MyItem.InputControlType = InputControlTypeEnum.CheckBox
            MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyItem.SyntaxPosition = Syntaxpos

            ' ReDim Preserve grows the array by exactly one and keeps earlier entries, so the slot
            ' must be filled right after.
            ReDim Preserve .Item(Index)
            .Item(Index) = MyItem

            'B - AddItem 
            MyItem = Functions.InitializeMyCommandItem()
            Index += 1
            Syntaxpos += 1
            MyItem.Index = Index : MyItem.DisplayName = "Display Verbose Information" : MyItem.Switch = "/v"
            MyItem.InputControlType = InputControlTypeEnum.CheckBox
            MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyItem.SyntaxPosition = Syntaxpos

            ReDim Preserve .Item(Index)
            .Item(Index) = MyItem

            'E - AddItem 
            MyItem = Functions.InitializeMyCommandItem()
            Index += 1
            Syntaxpos += 1
            MyItem.Index = Index : MyItem.DisplayName = "List Executables Only" : MyItem.Switch = "/e"
            MyItem.InputControlType = InputControlTypeEnum.CheckBox
            MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyItem.SyntaxPosition = Syntaxpos

            ReDim Preserve .Item(Index)
            .Item(Index) = MyItem

            'X - AddItem 
            MyItem = Functions.InitializeMyCommandItem()
            Index += 1
            Syntaxpos += 1
            MyItem.Index = Index : MyItem.DisplayName = "Display Short Names Generated For Non-8dot3 File Names" : MyItem.Switch = "/x"
            MyItem.InputControlType = InputControlTypeEnum.CheckBox
            MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyItem.SyntaxPosition = Syntaxpos

            ReDim Preserve .Item(Index)
            .Item(Index) = MyItem

            'B - AddItem 
            MyItem = Functions.InitializeMyCommandItem()
            Index += 1
            Syntaxpos += 1
            MyItem.Index = Index : MyItem.DisplayName = "Use Bare Format (No Dir Listing)" : MyItem.Switch = "/b"
            ' No DependencyPolicies is set on any switch here, so the code ties no checkbox to
            ' another.
            MyItem.InputControlType = InputControlTypeEnum.CheckBox
            MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyItem.SyntaxPosition = Syntaxpos

            ReDim Preserve .Item(Index)
            .Item(Index) = MyItem


            'A - AddItem 
            MyItem = Functions.InitializeMyCommandItem()
            Index += 1
            Syntaxpos += 1
            MyItem.Index = Index : MyItem.DisplayName = "Do Not Display File Attributes" : MyItem.Switch = "/a"
            MyItem.InputControlType = InputControlTypeEnum.CheckBox
            MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyItem.SyntaxPosition = Syntaxpos

            ReDim Preserve .Item(Index)
            .Item(Index) = MyItem

            'D - AddItem 
            MyItem = Functions.InitializeMyCommandItem()
            Index += 1
            Syntaxpos += 1
            MyItem.Index = Index : MyItem.DisplayName = "Do Not Display File Date And Time" : MyItem.Switch = "/d"
            MyItem.InputControlType = InputControlTypeEnum.CheckBox
            MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyItem.SyntaxPosition = Syntaxpos

            ReDim Preserve .Item(Index)
            .Item(Index) = MyItem


            '[drive:][path][filename] - AddItem
            MyItem = Functions.InitializeMyCommandItem()
            ' The path entry is optional here (IsRequired is not set), unlike the file fields in
            ' FileCompare and Find.
            Index += 1
            Syntaxpos += 1
            MyItem.Index = Index
            MyItem.DisplayName = "[Drive:][Path][Filename]"
            MyItem.AutoQuote = True
            ' FileOpen_Folder lets the browse dialog pick a folder as well as a file.
            MyItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen_Folder
            MyItem.InputControlType = InputControlTypeEnum.TextBox
            MyItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            MyItem.SyntaxPosition = Syntaxpos

            ReDim Preserve .Item(Index)
            .Item(Index) = MyItem


            '    Help Item
            Dim MyItem2 As New MyCommandItem
            Index += 1
            Syntaxpos += 1
            MyItem2.Index = Index : MyItem2.DisplayName = "Help" : MyItem2.Switch = "/?" : MyItem2.ExecuteOnDBLClick = True
            MyItem2.PermanentBgColor = globalHelpItemBackgroundColoR_
            MyItem2.IsHelpItem = True : MyItem2.SyntaxPosition = Syntaxpos
            ReDim Preserve .Item(Index)
            .Item(Index) = MyItem2

            ' Index is last left at 8 after nine entries (0 to 8), so Count becomes 9.
            .Count = Index + 1

        End With
    End Function
#End Region

End Module
