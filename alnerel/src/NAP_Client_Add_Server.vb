''' <summary>
''' Builds the leaf collection of fields for adding a trusted server: group name, URL, an optional
''' processing order and a help entry. Each field is appended with ReDim Preserve, and its syntax
''' position is one higher than the one before. The collection is flagged as the end of a branch,
''' and the add menu attaches it under its server entry.
''' </summary>
Module NAP_Client_Add_Server

    Public Function InitializeNetshNAPClientAddServerData() As MyCommandItemCollection
        InitializeNetshNAPClientAddServerData = New MyCommandItemCollection
        With InitializeNetshNAPClientAddServerData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            ' Item is reused for each field, and reassigning it from InitializeMyCommandItem
            ' before each one keeps settings from the previous field out of the next.
            Dim Item As New MyCommandItem
            Dim MyCommandItemIndex As Integer = -1
            ' syntaxPos starts at 5, the position of the parent menu's entries, and is raised
            ' before each field: group 6, URL 7, processing order 8, help 9.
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

            Item = InitializeMyCommandItem()
            MyCommandItemIndex += 1
            syntaxPos += 1
            Item.Index = MyCommandItemIndex
            ' Unlike group and URL, processing order sets neither IsRequired nor AutoQuote.
            Item.DisplayName = "Processing Order"
            Item.Switch = "processingorder="
            Item.InputControlType = InputControlTypeEnum.TextBox
            Item.ConcatenateTextValueToPrevText = True
            Item.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
            Item.SyntaxPosition = syntaxPos
            ReDim Preserve .Item(MyCommandItemIndex)
            .Item(MyCommandItemIndex) = Item

            ' The help entry is created with New, not InitializeMyCommandItem, and takes "?" as
            ' its switch, the help colour and IsHelpItem; it is added last so it gets the highest
            ' position.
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
            ' Index ends at 3 after four fields, so Count is 4, matching the array length.
            .Count = MyCommandItemIndex + 1
        End With
    End Function


End Module
