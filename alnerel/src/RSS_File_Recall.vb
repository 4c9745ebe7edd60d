''' <summary>
''' Builds the leaf list for the RSS File Recall command: one text item for file specifications,
''' with a file-open browse dialog, followed by a Help item. Each gets the next index and syntax
''' position before being stored in a slot added with ReDim Preserve, and Count is set from the last
''' index.
''' </summary>
Module RSS_File_Recall
    Public Function InitializeRSSFileRecallData() As MyCommandItemCollection
        InitializeRSSFileRecallData.ExtractDataOfSelectedItemOnly = False
        InitializeRSSFileRecallData.IsEndOfBranch = True
        InitializeRSSFileRecallData.CurrentlySelectedItemIndex = -1
        '~~
        Dim m As New MyCommandItem
        '~~
        Dim i As Integer = -1
        ' Incremented before each item, so File Spec(s) sits at 4 and Help at 5; Index runs 0 and
        ' 1, giving Count 2.
        Dim SyntxPos As Integer = 3

        '~~~~~~~~~~~~~~~
        ' BEGIN ITEM: 000
        '~~~~~~~~~~~~~~~
        m = InitializeMyCommandItem()
        '~~
        i += 1
        SyntxPos += 1
        '~~
        m.Index = i
        m.DisplayName = "File Spec(s)"
        ' No Switch is set on this item, unlike the Admin Set options.
        m.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        m.InputControlType = InputControlTypeEnum.TextBox
        '~~
        m.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        '~~
        m.SyntaxPosition = SyntxPos

        ReDim Preserve InitializeRSSFileRecallData.Item(i)
        InitializeRSSFileRecallData.Item(i) = m

        '~~~~~~~~~~~~~~~
        ' END ITEM: 000
        '~~~~~~~~~~~~~~~

        Dim eh As New MyCommandItem
        '~~~~~~~~~~~~~~~
        ' BEGIN ITEM: 001
        '~~~~~~~~~~~~~~~
        i += 1
        SyntxPos += 1
        '~~
        eh.Index = i
        eh.DisplayName = "Help"
        eh.Switch = "/?"
        eh.ExecuteOnDBLClick = True
        '~~
        eh.PermanentBgColor = globalHelpItemBackgroundColoR_
        eh.IsHelpItem = True
        '~~
        eh.SyntaxPosition = SyntxPos

        ReDim Preserve InitializeRSSFileRecallData.Item(i)
        InitializeRSSFileRecallData.Item(i) = eh

        '~~~~~~~~~~~~~~~
        ' END ITEM: 001
        '~~~~~~~~~~~~~~~
        InitializeRSSFileRecallData.Count = i + 1

    End Function
End Module
