''' <summary>
''' Builds the item list for a directory status command: an optional file-or-folder path, two
''' checkbox switches and a help item. Items are numbered from index 0 and syntax position 3 on a
''' fixed base, leaving globalNextSyntaxPosition_ untouched. Each item is appended with ReDim
''' Preserve before Count is set from the last index.
''' </summary>
Module RSDir
    Public Function InitializeRSDirData() As MyCommandItemCollection
        Dim myItem As New MyCommandItem
        Dim myData As New MyCommandItemCollection
        myData.ExtractDataOfSelectedItemOnly = False
        myData.IsEndOfBranch = True
        myData.CurrentlySelectedItemIndex = -1
        Dim i As Integer = -1
        Dim syntaxPosition As Integer = 2

        'Dim's-----
        myItem = InitializeMyCommandItem()
        i += 1 : syntaxPosition += 1
        myItem.Index = i
        myItem.DisplayName = "File/Directory"
        ' The path item has no Switch and is not marked IsRequired; its browse type is
        ' FileOpen_Folder rather than FileOpen or Folder.
        myItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen_Folder
        myItem.InputControlType = InputControlTypeEnum.TextBox
        myItem.AutoQuote = True
        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = syntaxPosition
        ReDim Preserve myData.Item(i)
        myData.Item(i) = myItem

        myItem = InitializeMyCommandItem()
        i += 1 : syntaxPosition += 1
        myItem.Index = i
        myItem.DisplayName = "Display Status Of All Files And Folders"
        myItem.Switch = "/s"
        myItem.InputControlType = InputControlTypeEnum.CheckBox
        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = syntaxPosition
        ReDim Preserve myData.Item(i)
        myData.Item(i) = myItem

        myItem = InitializeMyCommandItem()
        i += 1 : syntaxPosition += 1
        myItem.Index = i
        myItem.DisplayName = "Display Extended File Information"
        myItem.Switch = "/f"
        myItem.InputControlType = InputControlTypeEnum.CheckBox
        myItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        myItem.SyntaxPosition = syntaxPosition
        ReDim Preserve myData.Item(i)
        myData.Item(i) = myItem

        'HELP-----------------------
        Dim myHelpItem As New MyCommandItem
        ' Help gets index 3 and position 6, after the two switches at positions 4 and 5.
        i += 1 : syntaxPosition += 1
        myHelpItem.Index = i
        myHelpItem.DisplayName = "Help"
        myHelpItem.Switch = "/?"
        myHelpItem.ExecuteOnDBLClick = True
        myHelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        myHelpItem.IsHelpItem = True
        myHelpItem.SyntaxPosition = syntaxPosition
        ReDim Preserve myData.Item(i)
        myData.Item(i) = myHelpItem

        ' Last index 3, so Count is 4.
        myData.Count = i + 1
        Return myData
    End Function
End Module
