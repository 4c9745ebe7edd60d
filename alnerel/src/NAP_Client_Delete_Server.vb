''' <summary>
''' Builds the leaf collection for deleting a trusted server: a required, auto-quoted group name, a
''' required URL and a help entry. Each field is appended in order with the next syntax position.
''' The delete menu attaches it under its server entry.
''' </summary>
Module NAP_Client_Delete_Server

    Public Function InitializeNetshNAPClientDeleteServerData() As MyCommandItemCollection
        InitializeNetshNAPClientDeleteServerData = New MyCommandItemCollection
        With InitializeNetshNAPClientDeleteServerData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim Item As New MyCommandItem
            Dim MyCommandItemIndex As Integer = -1
            ' Starting at 5 and raising before each field gives group 6, URL 7 and help 8.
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
            Item.DisplayName = "URL"
            Item.Switch = "url="
            Item.InputControlType = InputControlTypeEnum.TextBox
            Item.IsRequired = True
            Item.ConcatenateTextValueToPrevText = True
            Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            Item.SyntaxPosition = syntaxPos
            ReDim Preserve .Item(MyCommandItemIndex)
            .Item(MyCommandItemIndex) = Item

            ' The help entry is made with New and placed last, so it takes position 8.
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
            ' Index ends at 2, so Count is 3.
            .Count = MyCommandItemIndex + 1
        End With
    End Function

End Module
