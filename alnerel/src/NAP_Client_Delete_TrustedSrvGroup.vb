''' <summary>
''' Builds the leaf collection for deleting a trusted server group, with only a required,
''' auto-quoted name and a help entry. The delete menu attaches it under its trusted server group
''' entry.
''' </summary>
Module NAP_Client_Delete_TrustedSrvGroup

    Public Function InitializeNetshNAPClientDeleteTrustedSrvGroupData() As MyCommandItemCollection
        InitializeNetshNAPClientDeleteTrustedSrvGroupData = New MyCommandItemCollection
        With InitializeNetshNAPClientDeleteTrustedSrvGroupData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim Item As New MyCommandItem
            Dim MyCommandItemIndex As Integer = -1
            ' With one field before help, the name takes position 6 and help takes 7.
            Dim syntaxPos As Integer = 5
            Item = InitializeMyCommandItem()
            MyCommandItemIndex += 1
            syntaxPos += 1
            Item.Index = MyCommandItemIndex
            Item.DisplayName = "Server Group Name"
            Item.Switch = "name="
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
            ' Index ends at 1, so Count is 2.
            .Count = MyCommandItemIndex + 1
        End With
    End Function

End Module
