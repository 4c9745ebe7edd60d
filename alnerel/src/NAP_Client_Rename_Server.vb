''' <summary>
''' Builds the leaf collection for renaming a trusted server: a group name, the existing URL, the
''' new URL and a help entry, all three fields required. Each field is appended in order, one syntax
''' position after the last. The rename menu attaches it under its server entry.
''' </summary>
Module NAP_Client_Rename_Server

    Public Function InitializeNetshNAPClientRenameServerData() As MyCommandItemCollection
        InitializeNetshNAPClientRenameServerData = New MyCommandItemCollection
        With InitializeNetshNAPClientRenameServerData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim Item As New MyCommandItem
            Dim MyCommandItemIndex As Integer = -1
            ' Positions run from 6: group 6, existing URL 7, new URL 8, help 9.
            Dim syntaxPos As Integer = 5
            Item = InitializeMyCommandItem()
            MyCommandItemIndex += 1
            syntaxPos += 1
            Item.Index = MyCommandItemIndex
            Item.DisplayName = "Group Name"
            Item.Switch = "group="
            Item.InputControlType = InputControlTypeEnum.TextBox
            Item.IsRequired = True
            Item.AutoQuote = True
            Item.ConcatenateTextValueToPrevText = True
            Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            Item.SyntaxPosition = syntaxPos
            ReDim Preserve .Item(MyCommandItemIndex)
            .Item(MyCommandItemIndex) = Item

            Item = InitializeMyCommandItem()
            MyCommandItemIndex += 1
            syntaxPos += 1
            Item.Index = MyCommandItemIndex
            ' Both URLs are required and neither is auto-quoted, unlike the group name.
            Item.DisplayName = "Existing URL"
            Item.Switch = "url="
            Item.InputControlType = InputControlTypeEnum.TextBox
            Item.IsRequired = True
            Item.ConcatenateTextValueToPrevText = True
            Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            Item.SyntaxPosition = syntaxPos
            ReDim Preserve .Item(MyCommandItemIndex)
            .Item(MyCommandItemIndex) = Item

            Item = InitializeMyCommandItem()
            MyCommandItemIndex += 1
            syntaxPos += 1
            Item.Index = MyCommandItemIndex
            Item.DisplayName = "New URL"
            Item.Switch = "newurl="
            Item.InputControlType = InputControlTypeEnum.TextBox
            Item.IsRequired = True
            Item.ConcatenateTextValueToPrevText = True
            Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            Item.SyntaxPosition = syntaxPos
            ReDim Preserve .Item(MyCommandItemIndex)
            .Item(MyCommandItemIndex) = Item

            Dim MyExecByDblClickItem As New MyCommandItem

            MyCommandItemIndex += 1
            syntaxPos += 1
            MyExecByDblClickItem.Index = MyCommandItemIndex
            MyExecByDblClickItem.DisplayName = "Help"
            MyExecByDblClickItem.Switch = "?"
            MyExecByDblClickItem.ExecuteOnDBLClick = True
            MyExecByDblClickItem.PermanentBgColor = globalHelpItemBackgroundColoR_
            MyExecByDblClickItem.IsHelpItem = True
            MyExecByDblClickItem.SyntaxPosition = syntaxPos
            ReDim Preserve .Item(MyCommandItemIndex)
            .Item(MyCommandItemIndex) = MyExecByDblClickItem
            ' Four entries leave the index at 3, so Count is 4.
            .Count = MyCommandItemIndex + 1
        End With
    End Function

End Module
