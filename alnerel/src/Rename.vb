' Builds the leaf option list for the rename command: two required, auto-quoted file names with no
' switches, followed by a help item. Only the first name has a browse type, FileOpen_Folder; the
' second is typed in a text box. Positions start at 2 and Index at 0, and both rise by one per
' entry.
Imports Microsoft.Win32

Module Rename
    Public Function InitializeRenameData() As MyCommandItemCollection
        Dim myParentItem As New MyCommandItemCollection
        myParentItem.ExtractDataOfSelectedItemOnly = False
        myParentItem.IsEndOfBranch = True
        myParentItem.CurrentlySelectedItemIndex = -1

        Dim myItem As New MyCommandItem
        Dim itemIndex As Integer = -1
        ' Starting at 1, lower than in the other lists, gives File Name 1 position 2, File Name 2
        ' position 3 and help position 4.
        Dim syntaxPosition As Integer = 1

        myItem = InitializeMyCommandItem()

        itemIndex += 1
        syntaxPosition += 1
        With myItem
            .Index = itemIndex
            .DisplayName = "File Name 1"
            .IsRequired = True
            .BrowseDialogType = BrowseDialogTypeStruct.FileOpen_Folder
            .InputControlType = InputControlTypeEnum.TextBox
            .AutoQuote = True
            .PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            .SyntaxPosition = syntaxPosition
        End With
        ReDim Preserve myParentItem.Item(itemIndex)
        myParentItem.Item(itemIndex) = myItem

        myItem = InitializeMyCommandItem()

        itemIndex += 1
        syntaxPosition += 1
        With myItem
            .Index = itemIndex
            .DisplayName = "File Name 2"
            .IsRequired = True
            ' No BrowseDialogType is set here, so this entry keeps whatever
            ' InitializeMyCommandItem supplies.
            .InputControlType = InputControlTypeEnum.TextBox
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

        ' Three entries give a Count of 3.
        myParentItem.Count = itemIndex + 1

        Return myParentItem
    End Function

End Module
