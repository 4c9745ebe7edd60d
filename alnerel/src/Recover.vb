' Builds the leaf option list for the recover command: one required file name and a help item,
' appended in order with ReDim Preserve.
Imports Microsoft.Win32

Module Recover
    Public Function InitializeRecoverData() As MyCommandItemCollection
        Dim myParentItem As New MyCommandItemCollection
        myParentItem.ExtractDataOfSelectedItemOnly = False
        myParentItem.IsEndOfBranch = True
        myParentItem.CurrentlySelectedItemIndex = -1

        Dim myItem As New MyCommandItem
        Dim itemIndex As Integer = -1
        ' Starting at 2 and incrementing before each item gives the file name syntax position 3
        ' and help position 4.
        Dim syntaxPosition As Integer = 2

        myItem = InitializeMyCommandItem()

        itemIndex += 1
        syntaxPosition += 1
        With myItem
            .Index = itemIndex
            .DisplayName = "File Name"
            .IsRequired = True
            .BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            .InputControlType = InputControlTypeEnum.TextBox
            ' The file name has no Switch, so only its position places it. AutoQuote is set on it,
            ' and it uses the file-open browse type.
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve myParentItem.Item(itemIndex)
        myParentItem.Item(itemIndex) = myItem

        Dim helpItem As New MyCommandItem
        itemIndex += 1
        syntaxPosition += 1
        With helpItem
            .Index = itemIndex
            .DisplayName = "Help"
            .Switch = "/?"
            .ExecuteOnDBLClick = True
            .PermanentBgColor = globalHelpItemBackgroundColoR_
            .IsHelpItem = True
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve myParentItem.Item(itemIndex)
        myParentItem.Item(itemIndex) = helpItem

        ' With two entries, itemIndex ends at 1 and Count is 2.
        myParentItem.Count = itemIndex + 1

        Return myParentItem
    End Function

End Module
