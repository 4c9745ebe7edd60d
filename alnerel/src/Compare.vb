''' <summary>
''' Builds the leaf collection for the file comparison command: two file text boxes, six switches
''' and Help. Each entry takes the next index and syntax position, and oRet.Item grows one slot with
''' ReDim Preserve before the item is stored. The two data fields use group 1 coloring and all six
''' switches use group 2.
''' </summary>
Module Compare
    Function InitializeCompareData() As MyCommandItemCollection
        Dim oRet As New MyCommandItemCollection()
        oRet.ExtractDataOfSelectedItemOnly = False
        oRet.IsEndOfBranch = True
        oRet.CurrentlySelectedItemIndex = -1

        Dim iTmpItem As New MyCommandItem()
        ' The first index is 0 at position 2, so the two files take positions 2 and 3 and the
        ' switches follow from 4. Help ends as index 8 at position 10.
        Dim iTmpIndex As Integer = -1, iTmpSyntaxPos As Integer = 1

        iTmpItem = InitializeMyCommandItem()
        iTmpIndex += 1 : iTmpSyntaxPos += 1
        iTmpItem.Index = iTmpIndex
        iTmpItem.DisplayName = "Data 1 (File(s))"
        ' Browsing here is FileOpen only, not the file-or-folder type used in Attrib and Compact.
        ' AutoQuote is not set on either data field.
        iTmpItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        iTmpItem.InputControlType = InputControlTypeEnum.TextBox
        iTmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        iTmpItem.SyntaxPosition = iTmpSyntaxPos
        ReDim Preserve oRet.Item(iTmpIndex)
        oRet.Item(iTmpIndex) = iTmpItem

        iTmpItem = InitializeMyCommandItem()
        iTmpIndex += 1 : iTmpSyntaxPos += 1
        iTmpItem.Index = iTmpIndex
        iTmpItem.DisplayName = "Data 2 (File(s))"
        iTmpItem.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        iTmpItem.InputControlType = InputControlTypeEnum.TextBox
        iTmpItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        iTmpItem.SyntaxPosition = iTmpSyntaxPos
        ReDim Preserve oRet.Item(iTmpIndex)
        oRet.Item(iTmpIndex) = iTmpItem

        iTmpItem = InitializeMyCommandItem()
        iTmpIndex += 1 : iTmpSyntaxPos += 1
        iTmpItem.Index = iTmpIndex
        iTmpItem.DisplayName = "Display Differences In Decimal Format"
        iTmpItem.Switch = "/d"
        iTmpItem.InputControlType = InputControlTypeEnum.CheckBox
        iTmpItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        iTmpItem.SyntaxPosition = iTmpSyntaxPos
        ReDim Preserve oRet.Item(iTmpIndex)
        oRet.Item(iTmpIndex) = iTmpItem

        iTmpItem = InitializeMyCommandItem()
        iTmpIndex += 1 : iTmpSyntaxPos += 1
        iTmpItem.Index = iTmpIndex
        iTmpItem.DisplayName = "Display Differences In ASCII Characters"
        iTmpItem.Switch = "/a"
        iTmpItem.InputControlType = InputControlTypeEnum.CheckBox
        iTmpItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        iTmpItem.SyntaxPosition = iTmpSyntaxPos
        ReDim Preserve oRet.Item(iTmpIndex)
        oRet.Item(iTmpIndex) = iTmpItem

        iTmpItem = InitializeMyCommandItem()
        iTmpIndex += 1 : iTmpSyntaxPos += 1
        iTmpItem.Index = iTmpIndex
        iTmpItem.DisplayName = "Display Line Numbers For Differences"
        iTmpItem.Switch = "/l"
        iTmpItem.InputControlType = InputControlTypeEnum.CheckBox
        iTmpItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        iTmpItem.SyntaxPosition = iTmpSyntaxPos
        ReDim Preserve oRet.Item(iTmpIndex)
        oRet.Item(iTmpIndex) = iTmpItem

        iTmpItem = InitializeMyCommandItem()
        iTmpIndex += 1 : iTmpSyntaxPos += 1
        iTmpItem.Index = iTmpIndex
        iTmpItem.DisplayName = "Number Of Lines To Compare"
        ' The only switch here on a TextBox carries "/n=" and sets ConcatenateTextValueToPrevText,
        ' the same flag used by Compact's folder field and Assoc_Delete's "= " entry.
        iTmpItem.Switch = "/n="
        iTmpItem.InputControlType = InputControlTypeEnum.TextBox
        iTmpItem.ConcatenateTextValueToPrevText = True
        iTmpItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        iTmpItem.SyntaxPosition = iTmpSyntaxPos
        ReDim Preserve oRet.Item(iTmpIndex)
        oRet.Item(iTmpIndex) = iTmpItem

        iTmpItem = InitializeMyCommandItem()
        iTmpIndex += 1 : iTmpSyntaxPos += 1
        iTmpItem.Index = iTmpIndex
        iTmpItem.DisplayName = "Ignore Case Of ASCII Letters"
        iTmpItem.Switch = "/c"
        iTmpItem.InputControlType = InputControlTypeEnum.CheckBox
        iTmpItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        iTmpItem.SyntaxPosition = iTmpSyntaxPos
        ReDim Preserve oRet.Item(iTmpIndex)
        oRet.Item(iTmpIndex) = iTmpItem

        iTmpItem = InitializeMyCommandItem()
        iTmpIndex += 1 : iTmpSyntaxPos += 1
        iTmpItem.Index = iTmpIndex
        iTmpItem.DisplayName = "Do Not Skip Offline Files"
        iTmpItem.Switch = "/offline"
        iTmpItem.InputControlType = InputControlTypeEnum.CheckBox
        iTmpItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        iTmpItem.SyntaxPosition = iTmpSyntaxPos
        ReDim Preserve oRet.Item(iTmpIndex)
        oRet.Item(iTmpIndex) = iTmpItem

        ' Help is built directly with New MyCommandItem(), as in the other leaf builders, and
        ' marked IsHelpItem.
        Dim temMyCommandItem As New MyCommandItem()
        iTmpIndex += 1 : iTmpSyntaxPos += 1
        temMyCommandItem.Index = iTmpIndex
        temMyCommandItem.DisplayName = "Help"
        temMyCommandItem.Switch = "/?"
        temMyCommandItem.ExecuteOnDBLClick = True
        temMyCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        temMyCommandItem.IsHelpItem = True
        temMyCommandItem.SyntaxPosition = iTmpSyntaxPos
        ReDim Preserve oRet.Item(iTmpIndex)
        oRet.Item(iTmpIndex) = temMyCommandItem

        ' Nine appends leave iTmpIndex at 8, so Count is 9.
        oRet.Count = iTmpIndex + 1

        Return oRet
    End Function
End Module
