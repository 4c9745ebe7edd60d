''' <summary>
''' Builds the option set for an expand command as one MyCommandItemCollection: two checkboxes whose
''' ExclusiveList values name each other's switch, three text inputs, and a help entry. Items are
''' added in a fixed order, and that order decides each Index (0 to 5) and SyntaxPosition (3 to 8).
''' Each item is appended by growing the Item array one slot at a time, and Count is set from the
''' last index.
''' </summary>
Module Expand

    Public Function InitializeExpandData() As MyCommandItemCollection
        Dim EXPAND As New MyCommandItemCollection
        EXPAND.ExtractDataOfSelectedItemOnly = False 'it's just like that
        EXPAND.IsEndOfBranch = True
        EXPAND.CurrentlySelectedItemIndex = -1
        Dim tmpCmdItem As New MyCommandItem
        ' Both counters are incremented before each item is filled in. The first item therefore
        ' gets Index 0 and SyntaxPosition 3, and each later item gets the next value of both.
        Dim indexTemp As Integer = -1
        Dim synpos As Integer = 2

        tmpCmdItem = InitializeMyCommandItem() : indexTemp += 1 : synpos += 1
            tmpCmdItem.Index = indexTemp
            tmpCmdItem.DisplayName = "Rename Expanded Files"
            tmpCmdItem.Switch = "-r"
            tmpCmdItem.InputControlType = InputControlTypeEnum.CheckBox
            tmpCmdItem.ExclusiveList = "-d-"
            tmpCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpCmdItem.SyntaxPosition = synpos
        ' ReDim Preserve grows Item to indexTemp + 1 slots and keeps the entries already stored,
        ' so the new item goes into the last slot.
        ReDim Preserve EXPAND.Item(indexTemp) : EXPAND.Item(indexTemp) = tmpCmdItem

        tmpCmdItem = InitializeMyCommandItem() : indexTemp += 1 : synpos += 1
            tmpCmdItem.Index = indexTemp
            tmpCmdItem.DisplayName = "Display List Of Files In Source Location"
            tmpCmdItem.Switch = "-d"
            tmpCmdItem.InputControlType = InputControlTypeEnum.CheckBox
            tmpCmdItem.ExclusiveList = "-r-"
            tmpCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpCmdItem.SyntaxPosition = synpos
        ReDim Preserve EXPAND.Item(indexTemp) : EXPAND.Item(indexTemp) = tmpCmdItem

        tmpCmdItem = InitializeMyCommandItem() : indexTemp += 1 : synpos += 1
            tmpCmdItem.Index = indexTemp
            tmpCmdItem.DisplayName = "Source/Source.cab"
            tmpCmdItem.IsRequired = True
            tmpCmdItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen_Folder
            tmpCmdItem.InputControlType = InputControlTypeEnum.TextBox
            tmpCmdItem.AutoQuote = True
            tmpCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpCmdItem.SyntaxPosition = synpos
        ReDim Preserve EXPAND.Item(indexTemp) : EXPAND.Item(indexTemp) = tmpCmdItem

        tmpCmdItem = InitializeMyCommandItem() : indexTemp += 1 : synpos += 1
            tmpCmdItem.Index = indexTemp
            tmpCmdItem.DisplayName = "Files To Expand From.CAB"
            tmpCmdItem.Switch = "-f:"
            ' This string and the one on the Destination item use the same two switches with 24
            ' and 14 swapped: here -r is paired with 24, and on Destination -d is.
            tmpCmdItem.DependencyPolicies = "-r^24~0,-d^14~0"
            tmpCmdItem.IsRequired = True
            tmpCmdItem.InputControlType = InputControlTypeEnum.TextBox
            tmpCmdItem.ConcatenateTextValueToPrevText = True
            tmpCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpCmdItem.SyntaxPosition = synpos
        ReDim Preserve EXPAND.Item(indexTemp) : EXPAND.Item(indexTemp) = tmpCmdItem

        tmpCmdItem = InitializeMyCommandItem() : indexTemp += 1 : synpos += 1
            tmpCmdItem.Index = indexTemp
            tmpCmdItem.DisplayName = "Destination"
            tmpCmdItem.DependencyPolicies = "-r^14~0,-d^24~0"
            tmpCmdItem.IsRequired = True
            tmpCmdItem.BrowseDialogType = BrowseDialogTypeStruct.FileSave_Folder
            tmpCmdItem.InputControlType = InputControlTypeEnum.TextBox
            tmpCmdItem.AutoQuote = True
            tmpCmdItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            tmpCmdItem.SyntaxPosition = synpos
        ReDim Preserve EXPAND.Item(indexTemp) : EXPAND.Item(indexTemp) = tmpCmdItem

        ' The help item is created with New rather than InitializeMyCommandItem, so it does not
        ' get whatever defaults that function applies to the other items.
        Dim tmpCmdItemHELP As New MyCommandItem
        indexTemp += 1 : synpos += 1
            tmpCmdItemHELP.Index = indexTemp
            tmpCmdItemHELP.DisplayName = "Help"
            tmpCmdItemHELP.Switch = "/?"
            tmpCmdItemHELP.ExecuteOnDBLClick = True
            tmpCmdItemHELP.PermanentBgColor = globalHelpItemBackgroundColoR_
            tmpCmdItemHELP.IsHelpItem = True
            tmpCmdItemHELP.SyntaxPosition = synpos
        ReDim Preserve EXPAND.Item(indexTemp) : EXPAND.Item(indexTemp) = tmpCmdItemHELP
        ' Count must match the filled slots: the last indexTemp is 5, so Count is 6.
        EXPAND.Count = indexTemp + 1

        InitializeExpandData = EXPAND
    End Function

End Module
