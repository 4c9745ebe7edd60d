''' <summary>
''' Builds the leaf collection for renaming a trusted server group: the existing name, the new name
''' and a help entry. Both names are required and auto-quoted. The rename menu attaches it under its
''' trusted server group entry.
''' </summary>
Module NAP_Client_Rename_TrustedSrvGrp

    Public Function InitializeNetshNAPClientRenameTrustedSrvGrpData() As MyCommandItemCollection
        InitializeNetshNAPClientRenameTrustedSrvGrpData = New MyCommandItemCollection
        With InitializeNetshNAPClientRenameTrustedSrvGrpData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim Item As New MyCommandItem
            Dim MyCommandItemIndex As Integer = -1
            ' Positions run from 6: existing name 6, new name 7, help 8.
            Dim syntaxPos As Integer = 5
            Item = InitializeMyCommandItem()
            MyCommandItemIndex += 1
            syntaxPos += 1
            Item.Index = MyCommandItemIndex
            Item.DisplayName = "Existing Server Group Name"
            Item.Switch = "name="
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
            ' The new name is set up the same way as the existing one, with only its switch and
            ' label changed.
            Item.DisplayName = "New Server Group Name"
            Item.Switch = "newname="
            Item.InputControlType = InputControlTypeEnum.TextBox
            Item.IsRequired = True
            Item.AutoQuote = True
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
            ' Index ends at 2, so Count is 3.
            .Count = MyCommandItemIndex + 1
        End With
    End Function

End Module
