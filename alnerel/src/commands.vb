''' <summary>
''' Builds the option lists that describe several command lines, one list per builder function, each
''' as a MyCommandItemCollection of MyCommandItem entries. Every list builder repeats one pattern:
''' get a fresh item, advance a 0-based index and a syntax position together, set the item's label,
''' switch text, input control, colour and flags, then grow the item array by one and store the
''' item. Each list ends with a help item and records its length in Count before returning. One
''' function instead fills and returns a single entry of the shared MyCommandItem.SharedItems array,
''' writing that entry only on its first call.
''' </summary>
Module ForFiles
    
    ''' <summary>
    ''' Returns a new six-entry collection on every call: indices 0 to 5, syntax positions 3 to 8,
    ''' and Count 6.
    ''' </summary>
    Function InitializeForFilesData() As MyCommandItemCollection
        Dim tmpDataItems As New MyCommandItemCollection
        ' These three collection-level settings are the same in each of the four list builders in
        ' this document.
        tmpDataItems.ExtractDataOfSelectedItemOnly = False
        tmpDataItems.IsEndOfBranch = True
        ' -1 lies outside the 0-based item range, so at the start this index refers to no entry.
        tmpDataItems.CurrentlySelectedItemIndex = -1
        
        Dim tmpDataItem As New MyCommandItem
        
        ' itemIndex starts one below the first slot and syntaxPosition at 2 because both are
        ' incremented before use. The first item therefore gets Index 0 and SyntaxPosition 3, and
        ' every later item keeps SyntaxPosition equal to Index plus 3.
        Dim itemIndex As Integer = -1
        Dim syntaxPosition As Integer = 2
        
        'path
        tmpDataItem = Functions.InitializeMyCommandItem
        ' Both counters always advance together, so array order and syntax order match. Inserting
        ' a block in the middle shifts the Index and SyntaxPosition of every item after it.
        itemIndex += 1
        syntaxPosition += 1
        
        ' Index repeats the array slot that this item is stored in a few lines below.
        tmpDataItem.Index = itemIndex
        tmpDataItem.DisplayName = "Path Name"
        tmpDataItem.Switch = "/p"
        tmpDataItem.AutoQuote = True
        ' Path is the only item in this list with a folder browse dialog. It and Command are the
        ' only two here with AutoQuote set.
        tmpDataItem.BrowseDialogType = Declarations.BrowseDialogTypeStruct.Folder
        tmpDataItem.InputControlType = InputControlTypeEnum.TextBox
        tmpDataItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        tmpDataItem.SyntaxPosition = syntaxPosition

        ' ReDim Preserve keeps entries 0 to itemIndex-1 and raises the upper bound to itemIndex,
        ' so the array holds exactly the items stored so far. The assignment on the next line must
        ' follow, or the new slot keeps its default value.
        ReDim Preserve tmpDataItems.Item(itemIndex)
        tmpDataItems.Item(itemIndex) = tmpDataItem
        
        'mask
        tmpDataItem = Functions.InitializeMyCommandItem
        itemIndex += 1
        syntaxPosition += 1
        
        tmpDataItem.Index = itemIndex
        ' Unlike Path, the mask sets neither a browse dialog nor AutoQuote.
        tmpDataItem.DisplayName = "Search Mask"
        tmpDataItem.Switch = "/m"
        tmpDataItem.InputControlType = InputControlTypeEnum.TextBox
        tmpDataItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        tmpDataItem.SyntaxPosition = syntaxPosition

        ReDim Preserve tmpDataItems.Item(itemIndex)
        tmpDataItems.Item(itemIndex) = tmpDataItem
        
        'subdir
        tmpDataItem = Functions.InitializeMyCommandItem
        itemIndex += 1
        syntaxPosition += 1
        
        tmpDataItem.Index = itemIndex
        tmpDataItem.DisplayName = "Search Sub-directories"
        tmpDataItem.Switch = "/s"
        ' Sub-directories is the only CheckBox in this list; the other options and Help differ,
        ' with the four non-help options using a TextBox.
        tmpDataItem.InputControlType = InputControlTypeEnum.CheckBox
        tmpDataItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        tmpDataItem.SyntaxPosition = syntaxPosition

        ReDim Preserve tmpDataItems.Item(itemIndex)
        tmpDataItems.Item(itemIndex) = tmpDataItem
        
        'command
        tmpDataItem = Functions.InitializeMyCommandItem
        itemIndex += 1
        syntaxPosition += 1
        
        tmpDataItem.Index = itemIndex
        tmpDataItem.DisplayName = "Command"
        tmpDataItem.Switch = "/c"
        tmpDataItem.InputControlType = InputControlTypeEnum.TextBox
        tmpDataItem.AutoQuote = True
        tmpDataItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        tmpDataItem.SyntaxPosition = syntaxPosition

        ReDim Preserve tmpDataItems.Item(itemIndex)
        tmpDataItems.Item(itemIndex) = tmpDataItem
        
        'date
        tmpDataItem = Functions.InitializeMyCommandItem
        itemIndex += 1
        syntaxPosition += 1
        
        tmpDataItem.Index = itemIndex
        tmpDataItem.DisplayName = "Date"
        ' Date is a plain TextBox switch with no browse dialog and no AutoQuote.
        tmpDataItem.Switch = "/d"
        tmpDataItem.InputControlType = InputControlTypeEnum.TextBox
        tmpDataItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        tmpDataItem.SyntaxPosition = syntaxPosition

        ReDim Preserve tmpDataItems.Item(itemIndex)
        tmpDataItems.Item(itemIndex) = tmpDataItem

        'help
        tmpDataItem = New MyCommandItem
        itemIndex += 1
        syntaxPosition += 1
        
        tmpDataItem.Index = itemIndex
        tmpDataItem.DisplayName = "Help"
        tmpDataItem.Switch = "/?"
        tmpDataItem.ExecuteOnDBLClick = True
        tmpDataItem.PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
        tmpDataItem.IsHelpItem = True
        tmpDataItem.SyntaxPosition = syntaxPosition

        ReDim Preserve tmpDataItems.Item(itemIndex)
        tmpDataItems.Item(itemIndex) = tmpDataItem
        
        ' Count is derived from the last index, so it equals the array length: after six items
        ' itemIndex is 5 and Count is 6.
        tmpDataItems.Count = itemIndex + 1
        Return tmpDataItems
    End Function


End Module

Module Inuse
    
    ''' <summary>
    ''' Returns four entries: two required file items with no switch, one checkbox switch, and help.
    ''' Their syntax positions run from 3 to 6, and Count is 4.
    ''' </summary>
    Function InitializeInuseData() As MyCommandItemCollection
        Dim tmpDataItems As New MyCommandItemCollection
        tmpDataItems.ExtractDataOfSelectedItemOnly = False
        tmpDataItems.IsEndOfBranch = True
        tmpDataItems.CurrentlySelectedItemIndex = -1
        
        Dim tmpDataItem As New MyCommandItem
        
        Dim itemIndex As Integer = -1
        Dim syntaxPosition As Integer = 2
        
        'replacement file
        tmpDataItem = Functions.InitializeMyCommandItem
        itemIndex += 1
        syntaxPosition += 1
        
        tmpDataItem.Index = itemIndex
        tmpDataItem.DisplayName = "Replacement File"
        tmpDataItem.BrowseDialogType = Declarations.BrowseDialogTypeStruct.FileOpen
        ' The two file items are the only ones in this list with no Switch and IsRequired set.
        ' They use the group 2 background, while the /y checkbox uses group 1.
        tmpDataItem.IsRequired = True
        tmpDataItem.InputControlType = InputControlTypeEnum.TextBox
        tmpDataItem.AutoQuote = True
        tmpDataItem.PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
        tmpDataItem.SyntaxPosition = syntaxPosition

        ReDim Preserve tmpDataItems.Item(itemIndex)
        tmpDataItems.Item(itemIndex) = tmpDataItem
        
        'destination file
        tmpDataItem = Functions.InitializeMyCommandItem
        itemIndex += 1
        syntaxPosition += 1
        
        tmpDataItem.Index = itemIndex
        tmpDataItem.DisplayName = "Destination File"
        tmpDataItem.BrowseDialogType = Declarations.BrowseDialogTypeStruct.FileOpen
        tmpDataItem.IsRequired = True
        tmpDataItem.InputControlType = InputControlTypeEnum.TextBox
        tmpDataItem.AutoQuote = True
        tmpDataItem.PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
        tmpDataItem.SyntaxPosition = syntaxPosition

        ReDim Preserve tmpDataItems.Item(itemIndex)
        tmpDataItems.Item(itemIndex) = tmpDataItem
        
        'Suppress Confirmation Prompt
        tmpDataItem = Functions.InitializeMyCommandItem
        itemIndex += 1
        syntaxPosition += 1
        
        tmpDataItem.Index = itemIndex
        tmpDataItem.DisplayName = "Suppress Confirmation Prompt"
        tmpDataItem.Switch = "/y"
        tmpDataItem.InputControlType = InputControlTypeEnum.CheckBox
        tmpDataItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        tmpDataItem.SyntaxPosition = syntaxPosition

        ReDim Preserve tmpDataItems.Item(itemIndex)
        tmpDataItems.Item(itemIndex) = tmpDataItem
        
        'help
        tmpDataItem = New MyCommandItem
        itemIndex += 1
        syntaxPosition += 1
        
        tmpDataItem.Index = itemIndex
        tmpDataItem.DisplayName = "Help"
        tmpDataItem.Switch = "/?"
        tmpDataItem.ExecuteOnDBLClick = True
        tmpDataItem.PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
        tmpDataItem.IsHelpItem = True
        tmpDataItem.SyntaxPosition = syntaxPosition

        ReDim Preserve tmpDataItems.Item(itemIndex)
        tmpDataItems.Item(itemIndex) = tmpDataItem
        
        tmpDataItems.Count = itemIndex + 1
        Return tmpDataItems
    End Function


End Module

Module _Macfile_server_Shared_Switch
    Function InitializeMacfileServerSharedSwitchData() As MyCommandItem
        ' A Static local keeps its value across calls, so the block below writes the slot's fields
        ' only on the first call. Later calls return the slot as it stands at that moment,
        ' including any changes made to it elsewhere in the meantime.
        Static firstTime As Boolean = True
        
        ' The fixed slot 26 is also stored in SharedValuesGroupIndex below. It must be a valid
        ' index of MyCommandItem.SharedItems whenever this function runs.
        Dim itemIndex As Integer = 26
        
        If firstTime Then
            ' Index is set to 0 while the slot number goes into SharedValuesGroupIndex, so for
            ' this entry the two fields differ.
            MyCommandItem.SharedItems.Item(itemIndex).Index = 0
            MyCommandItem.SharedItems.Item(itemIndex).DisplayName = "Computer Name"
            MyCommandItem.SharedItems.Item(itemIndex).Switch = "/server:"
            MyCommandItem.SharedItems.Item(itemIndex).SharedValuesGroupIndex = itemIndex
            MyCommandItem.SharedItems.Item(itemIndex).InputControlType = InputControlTypeEnum.TextBox
            ' Like the colon-ending switches in the FindString list, this "/server:" entry sets
            ' ConcatenateTextValueToPrevText.
            MyCommandItem.SharedItems.Item(itemIndex).ConcatenateTextValueToPrevText = True
            MyCommandItem.SharedItems.Item(itemIndex).PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
            ' 2 is one less than the 3 the list builders give their first item, because their
            ' counters start at 2 and are incremented before use.
            MyCommandItem.SharedItems.Item(itemIndex).SyntaxPosition = 2

            ' The flag is cleared only after every field is set. If a line above throws, firstTime
            ' stays True and the next call repeats the whole block.
            firstTime = False
        End If
        
        Return MyCommandItem.SharedItems.Item(itemIndex)
        
    End Function
End Module

Module Ftype

    ''' <summary>
    ''' Returns three entries: file type (index 0, position 3), open command string (1, 4) and help
    ''' (2, 5). Count is 3.
    ''' </summary>
    Function InitializeFtypeData() As MyCommandItemCollection
        Dim tmpDataItems As New MyCommandItemCollection
        tmpDataItems.ExtractDataOfSelectedItemOnly = False
        tmpDataItems.IsEndOfBranch = True
        tmpDataItems.CurrentlySelectedItemIndex = -1
        
        Dim tmpDataItem As New MyCommandItem
        
        Dim itemIndex As Integer = -1
        Dim syntaxPosition As Integer = 2
        
        'file type
        tmpDataItem = Functions.InitializeMyCommandItem
        itemIndex += 1
        syntaxPosition += 1
        
        tmpDataItem.Index = itemIndex
        tmpDataItem.DisplayName = "File Type"
        tmpDataItem.InputControlType = InputControlTypeEnum.TextBox
        ' File type has no switch and, unlike the switchless items in the Inuse and FindString
        ' lists, is not marked IsRequired.
        tmpDataItem.PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
        tmpDataItem.SyntaxPosition = syntaxPosition

        ReDim Preserve tmpDataItems.Item(itemIndex)
        tmpDataItems.Item(itemIndex) = tmpDataItem
        
        'open command string
        tmpDataItem = Functions.InitializeMyCommandItem
        itemIndex += 1
        syntaxPosition += 1
        
        tmpDataItem.Index = itemIndex
        tmpDataItem.DisplayName = "Open Command String"
        ' The "=" item sets both ConcatenateSwitchToPrevText and ConcatenateTextValueToPrevText.
        ' It is the only item in this document with the switch-concatenation flag, and it shares
        ' the group 2 background with the file type item before it.
        tmpDataItem.Switch = "="
        tmpDataItem.BrowseDialogType = Declarations.BrowseDialogTypeStruct.FileOpen
        tmpDataItem.AutoQuote = True
        tmpDataItem.InputControlType = InputControlTypeEnum.TextBox
        tmpDataItem.ConcatenateSwitchToPrevText = True
        tmpDataItem.ConcatenateTextValueToPrevText = True
        tmpDataItem.PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
        tmpDataItem.SyntaxPosition = syntaxPosition

        ReDim Preserve tmpDataItems.Item(itemIndex)
        tmpDataItems.Item(itemIndex) = tmpDataItem
        
        'help
        tmpDataItem = New MyCommandItem
        itemIndex += 1
        syntaxPosition += 1
        
        tmpDataItem.Index = itemIndex
        tmpDataItem.DisplayName = "Help"
        tmpDataItem.Switch = "/?"
        tmpDataItem.ExecuteOnDBLClick = True
        tmpDataItem.PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
        tmpDataItem.IsHelpItem = True
        tmpDataItem.SyntaxPosition = syntaxPosition

        ReDim Preserve tmpDataItems.Item(itemIndex)
        tmpDataItems.Item(itemIndex) = tmpDataItem
        
        tmpDataItems.Count = itemIndex + 1
        Return tmpDataItems
    End Function


End Module

Module FindString

    ''' <summary>
    ''' Builds 21 entries: 13 checkbox switches, 5 text switches ending in a colon, 2 required
    ''' switchless text items, and help. Indices run from 0 to 20, syntax positions from 3 to 23,
    ''' and Count is 21.
    ''' </summary>
    Function InitializeFindStringData() As MyCommandItemCollection
        Dim tmpDataItems As New MyCommandItemCollection
        tmpDataItems.ExtractDataOfSelectedItemOnly = False
        tmpDataItems.IsEndOfBranch = True
        tmpDataItems.CurrentlySelectedItemIndex = -1
        
        Dim tmpDataItem As New MyCommandItem
        
        Dim itemIndex As Integer = -1
        Dim syntaxPosition As Integer = 2
        
        'Match Pattern If At Beginning Of A Line
        tmpDataItem = Functions.InitializeMyCommandItem
        itemIndex += 1
        syntaxPosition += 1
        
        tmpDataItem.Index = itemIndex
        tmpDataItem.DisplayName = "Match Pattern If At Beginning Of ALine"
        tmpDataItem.Switch = "/b"
        ' The 13 checkbox items that start here carry only a switch, with no browse dialog or
        ' AutoQuote. All use the group 1 background.
        tmpDataItem.InputControlType = InputControlTypeEnum.CheckBox
        tmpDataItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        tmpDataItem.SyntaxPosition = syntaxPosition

        ReDim Preserve tmpDataItems.Item(itemIndex)
        tmpDataItems.Item(itemIndex) = tmpDataItem
        
        'Match Pattern If At End Of A Line
        tmpDataItem = Functions.InitializeMyCommandItem
        itemIndex += 1
        syntaxPosition += 1
        
        tmpDataItem.Index = itemIndex
        tmpDataItem.DisplayName = "Match Pattern If At End Of A Line"
        tmpDataItem.Switch = "/e"
        tmpDataItem.InputControlType = InputControlTypeEnum.CheckBox
        tmpDataItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        tmpDataItem.SyntaxPosition = syntaxPosition

        ReDim Preserve tmpDataItems.Item(itemIndex)
        tmpDataItems.Item(itemIndex) = tmpDataItem
        
        'Use Search Strings Literally
        tmpDataItem = Functions.InitializeMyCommandItem
        itemIndex += 1
        syntaxPosition += 1
        
        tmpDataItem.Index = itemIndex
        tmpDataItem.DisplayName = "Use Search Strings Literally"
        tmpDataItem.Switch = "/l"
        tmpDataItem.InputControlType = InputControlTypeEnum.CheckBox
        tmpDataItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        tmpDataItem.SyntaxPosition = syntaxPosition

        ReDim Preserve tmpDataItems.Item(itemIndex)
        tmpDataItems.Item(itemIndex) = tmpDataItem
        
        'Use Search Strings As Regular Expressions
        tmpDataItem = Functions.InitializeMyCommandItem
        itemIndex += 1
        syntaxPosition += 1
        
        tmpDataItem.Index = itemIndex
        tmpDataItem.DisplayName = "Use Search Strings As Regular Expressions"
        tmpDataItem.Switch = "/r"
        tmpDataItem.InputControlType = InputControlTypeEnum.CheckBox
        tmpDataItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        tmpDataItem.SyntaxPosition = syntaxPosition

        ReDim Preserve tmpDataItems.Item(itemIndex)
        tmpDataItems.Item(itemIndex) = tmpDataItem
        
        'Search Current And All Sub-directories
        tmpDataItem = Functions.InitializeMyCommandItem
        itemIndex += 1
        syntaxPosition += 1
        
        tmpDataItem.Index = itemIndex
        tmpDataItem.DisplayName = "Search Current And All Sub-directories"
        tmpDataItem.Switch = "/s"
        tmpDataItem.InputControlType = InputControlTypeEnum.CheckBox
        tmpDataItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        tmpDataItem.SyntaxPosition = syntaxPosition

        ReDim Preserve tmpDataItems.Item(itemIndex)
        tmpDataItems.Item(itemIndex) = tmpDataItem
        
        'Ignore Case
        tmpDataItem = Functions.InitializeMyCommandItem
        itemIndex += 1
        syntaxPosition += 1
        
        tmpDataItem.Index = itemIndex
        tmpDataItem.DisplayName = "Ignore Case"
        tmpDataItem.Switch = "/i"
        tmpDataItem.InputControlType = InputControlTypeEnum.CheckBox
        tmpDataItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        tmpDataItem.SyntaxPosition = syntaxPosition

        ReDim Preserve tmpDataItems.Item(itemIndex)
        tmpDataItems.Item(itemIndex) = tmpDataItem
        
        'Print Lines That Match Exactly
        tmpDataItem = Functions.InitializeMyCommandItem
        itemIndex += 1
        syntaxPosition += 1
        
        tmpDataItem.Index = itemIndex
        tmpDataItem.DisplayName = "Print Lines That Match Exactly"
        tmpDataItem.Switch = "/x"
        tmpDataItem.InputControlType = InputControlTypeEnum.CheckBox
        tmpDataItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        tmpDataItem.SyntaxPosition = syntaxPosition

        ReDim Preserve tmpDataItems.Item(itemIndex)
        tmpDataItems.Item(itemIndex) = tmpDataItem
        
        'Print Only Lines That Dont Contain A Match
        tmpDataItem = Functions.InitializeMyCommandItem
        itemIndex += 1
        syntaxPosition += 1
        
        tmpDataItem.Index = itemIndex
        tmpDataItem.DisplayName = "Print Only Lines That Dont Contain A Match"
        tmpDataItem.Switch = "/v"
        tmpDataItem.InputControlType = InputControlTypeEnum.CheckBox
        tmpDataItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        tmpDataItem.SyntaxPosition = syntaxPosition

        ReDim Preserve tmpDataItems.Item(itemIndex)
        tmpDataItems.Item(itemIndex) = tmpDataItem
        
        'Print Line Number Before Each Matching Line
        tmpDataItem = Functions.InitializeMyCommandItem
        itemIndex += 1
        syntaxPosition += 1
        
        tmpDataItem.Index = itemIndex
        tmpDataItem.DisplayName = "Print Line Number Before Each Matching Line"
        tmpDataItem.Switch = "/n"
        tmpDataItem.InputControlType = InputControlTypeEnum.CheckBox
        tmpDataItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        tmpDataItem.SyntaxPosition = syntaxPosition

        ReDim Preserve tmpDataItems.Item(itemIndex)
        tmpDataItems.Item(itemIndex) = tmpDataItem
        
        'Print Only Filename Of File Containg Match
        tmpDataItem = Functions.InitializeMyCommandItem
        itemIndex += 1
        syntaxPosition += 1
        
        tmpDataItem.Index = itemIndex
        tmpDataItem.DisplayName = "Print Only Filename Of File Containg Match"
        tmpDataItem.Switch = "/m"
        tmpDataItem.InputControlType = InputControlTypeEnum.CheckBox
        tmpDataItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        tmpDataItem.SyntaxPosition = syntaxPosition

        ReDim Preserve tmpDataItems.Item(itemIndex)
        tmpDataItems.Item(itemIndex) = tmpDataItem
        
        'Print Character Offset Before Matching Line
        tmpDataItem = Functions.InitializeMyCommandItem
        itemIndex += 1
        syntaxPosition += 1
        
        tmpDataItem.Index = itemIndex
        tmpDataItem.DisplayName = "Print Character Offset Before Matching Line"
        tmpDataItem.Switch = "/o"
        tmpDataItem.InputControlType = InputControlTypeEnum.CheckBox
        tmpDataItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        tmpDataItem.SyntaxPosition = syntaxPosition

        ReDim Preserve tmpDataItems.Item(itemIndex)
        tmpDataItems.Item(itemIndex) = tmpDataItem
        
        'Skip Files With Non-Printable Characters
        tmpDataItem = Functions.InitializeMyCommandItem
        itemIndex += 1
        syntaxPosition += 1
        
        tmpDataItem.Index = itemIndex
        tmpDataItem.DisplayName = "Skip Files With Non-Printable Characters"
        tmpDataItem.Switch = "/p"
        tmpDataItem.InputControlType = InputControlTypeEnum.CheckBox
        tmpDataItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        tmpDataItem.SyntaxPosition = syntaxPosition

        ReDim Preserve tmpDataItems.Item(itemIndex)
        tmpDataItems.Item(itemIndex) = tmpDataItem
        
        'Dont Skip Files With Offline Attribute
        tmpDataItem = Functions.InitializeMyCommandItem
        itemIndex += 1
        syntaxPosition += 1
        
        tmpDataItem.Index = itemIndex
        tmpDataItem.DisplayName = "Dont Skip Files With Offline Attribute"
        ' "/offline" is the only multi-letter switch among the checkbox items.
        tmpDataItem.Switch = "/offline"
        tmpDataItem.InputControlType = InputControlTypeEnum.CheckBox
        tmpDataItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        tmpDataItem.SyntaxPosition = syntaxPosition

        ReDim Preserve tmpDataItems.Item(itemIndex)
        tmpDataItems.Item(itemIndex) = tmpDataItem
        
        'Color Attribute (hex)
        tmpDataItem = Functions.InitializeMyCommandItem
        itemIndex += 1
        syntaxPosition += 1
        
        tmpDataItem.Index = itemIndex
        tmpDataItem.DisplayName = "Color Attribute (hex)"
        ' Each of the five colon-ending switches (/a:, /f:, /c:, /g:, /d:) sets
        ' ConcatenateTextValueToPrevText, as the shared "/server:" entry does. None of the
        ' checkbox items sets it.
        tmpDataItem.Switch = "/a:"
        tmpDataItem.InputControlType = InputControlTypeEnum.TextBox
        tmpDataItem.ConcatenateTextValueToPrevText = True
        tmpDataItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        tmpDataItem.SyntaxPosition = syntaxPosition

        ReDim Preserve tmpDataItems.Item(itemIndex)
        tmpDataItems.Item(itemIndex) = tmpDataItem
        
        'Read File List From File
        tmpDataItem = Functions.InitializeMyCommandItem
        itemIndex += 1
        syntaxPosition += 1
        
        tmpDataItem.Index = itemIndex
        tmpDataItem.DisplayName = "Read File List From File"
        tmpDataItem.Switch = "/f:"
        ' /f: and /g: open a file browser and /d: opens a folder browser. Of the five colon-ending
        ' switches, AutoQuote is set only on /g: and /d:.
        tmpDataItem.BrowseDialogType = Declarations.BrowseDialogTypeStruct.FileOpen
        tmpDataItem.InputControlType = InputControlTypeEnum.TextBox
        tmpDataItem.ConcatenateTextValueToPrevText = True
        tmpDataItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        tmpDataItem.SyntaxPosition = syntaxPosition

        ReDim Preserve tmpDataItems.Item(itemIndex)
        tmpDataItems.Item(itemIndex) = tmpDataItem
        
        'Use Specified String Literaly
        tmpDataItem = Functions.InitializeMyCommandItem
        itemIndex += 1
        syntaxPosition += 1
        
        tmpDataItem.Index = itemIndex
        tmpDataItem.DisplayName = "Use Specified String Literaly"
        tmpDataItem.Switch = "/c:"
        tmpDataItem.InputControlType = InputControlTypeEnum.TextBox
        tmpDataItem.ConcatenateTextValueToPrevText = True
        tmpDataItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        tmpDataItem.SyntaxPosition = syntaxPosition

        ReDim Preserve tmpDataItems.Item(itemIndex)
        tmpDataItems.Item(itemIndex) = tmpDataItem
        
        'Get Search Strings From File
        tmpDataItem = Functions.InitializeMyCommandItem
        itemIndex += 1
        syntaxPosition += 1
        
        tmpDataItem.Index = itemIndex
        tmpDataItem.DisplayName = "Get Search Strings From File"
        tmpDataItem.Switch = "/g:"
        tmpDataItem.BrowseDialogType = Declarations.BrowseDialogTypeStruct.FileOpen
        tmpDataItem.InputControlType = InputControlTypeEnum.TextBox
        tmpDataItem.AutoQuote = True
        tmpDataItem.ConcatenateTextValueToPrevText = True
        tmpDataItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        tmpDataItem.SyntaxPosition = syntaxPosition

        ReDim Preserve tmpDataItems.Item(itemIndex)
        tmpDataItems.Item(itemIndex) = tmpDataItem
        
        'Search Semicolon Delimited List Of Directories
        tmpDataItem = Functions.InitializeMyCommandItem
        itemIndex += 1
        syntaxPosition += 1
        
        tmpDataItem.Index = itemIndex
        tmpDataItem.DisplayName = "Search Semicolon Delimited List Of Directories"
        tmpDataItem.Switch = "/d:"
        tmpDataItem.BrowseDialogType = Declarations.BrowseDialogTypeStruct.Folder
        tmpDataItem.InputControlType = InputControlTypeEnum.TextBox
        tmpDataItem.AutoQuote = True
        tmpDataItem.ConcatenateTextValueToPrevText = True
        tmpDataItem.PermanentBgColor = Declarations.globalItemGroup_1_BackgroundColoR_
        tmpDataItem.SyntaxPosition = syntaxPosition

        ReDim Preserve tmpDataItems.Item(itemIndex)
        tmpDataItems.Item(itemIndex) = tmpDataItem
        
        'Search Strings
        tmpDataItem = Functions.InitializeMyCommandItem
        ' The two switchless required items come after every switch, so they take syntax positions
        ' 21 and 22, just before help at 23. They also use the group 2 background, unlike all the
        ' switches in this list.
        itemIndex += 1
        syntaxPosition += 1
        
        tmpDataItem.Index = itemIndex
        tmpDataItem.DisplayName = "Search Strings"
        tmpDataItem.IsRequired = True
        tmpDataItem.InputControlType = InputControlTypeEnum.TextBox
        tmpDataItem.PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
        tmpDataItem.SyntaxPosition = syntaxPosition

        ReDim Preserve tmpDataItems.Item(itemIndex)
        tmpDataItems.Item(itemIndex) = tmpDataItem
        
        'File(s) To Search
        tmpDataItem = Functions.InitializeMyCommandItem
        itemIndex += 1
        syntaxPosition += 1
        
        tmpDataItem.Index = itemIndex
        tmpDataItem.DisplayName = "File(s) To Search"
        tmpDataItem.IsRequired = True
        ' File(s) To Search pairs a file browser with AutoQuote, as /g: does, while Search Strings
        ' has neither.
        tmpDataItem.BrowseDialogType = Declarations.BrowseDialogTypeStruct.FileOpen
        tmpDataItem.InputControlType = InputControlTypeEnum.TextBox
        tmpDataItem.AutoQuote = True
        tmpDataItem.PermanentBgColor = Declarations.globalItemGroup_2_BackgroundColoR_
        tmpDataItem.SyntaxPosition = syntaxPosition

        ReDim Preserve tmpDataItems.Item(itemIndex)
        tmpDataItems.Item(itemIndex) = tmpDataItem
        
        'help
        tmpDataItem = New MyCommandItem
        itemIndex += 1
        syntaxPosition += 1
        
        tmpDataItem.Index = itemIndex
        tmpDataItem.DisplayName = "Help"
        tmpDataItem.Switch = "/?"
        tmpDataItem.ExecuteOnDBLClick = True
        tmpDataItem.PermanentBgColor = Declarations.globalHelpItemBackgroundColoR_
        tmpDataItem.IsHelpItem = True
        tmpDataItem.SyntaxPosition = syntaxPosition

        ReDim Preserve tmpDataItems.Item(itemIndex)
        tmpDataItems.Item(itemIndex) = tmpDataItem
        
        ' After 21 items itemIndex is 20, so Count becomes 21, matching the array's length.
        tmpDataItems.Count = itemIndex + 1
        Return tmpDataItems
    End Function


End Module
