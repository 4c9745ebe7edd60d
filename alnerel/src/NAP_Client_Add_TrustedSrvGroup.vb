''' <summary>
''' Builds the leaf collection for adding a trusted server group: a required, auto-quoted group
''' name, an optional HTTPS setting and a help entry. Fields are appended in order, and each one's
''' syntax position follows the last one's. The add menu attaches this collection under its trusted
''' server group entry.
''' </summary>
Module NAP_Client_Add_TrustedSrvGroup

    Public Function InitializeNetshNAPClientAddTrustedSrvGroupData() As MyCommandItemCollection
        InitializeNetshNAPClientAddTrustedSrvGroupData = New MyCommandItemCollection
        With InitializeNetshNAPClientAddTrustedSrvGroupData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim Item As New MyCommandItem
            Dim MyCommandItemIndex As Integer = -1
            ' Positions run from 6: name 6, require HTTPS 7, help 8.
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

            Item = InitializeMyCommandItem()
            MyCommandItemIndex += 1
            syntaxPos += 1
            Item.Index = MyCommandItemIndex
            Item.DisplayName = "Require HTTPS"
            Item.Switch = "requirehttps="
            ' The HTTPS setting is a combo box filled from enableDisableCombo_ instead of free
            ' text, and it is not marked required.
            Item.InputControlType = InputControlTypeEnum.ComboBox
            Item.ComboBoxItems = enableDisableCombo_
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
            ' Three fields leave the index at 2, so Count is 3.
            .Count = MyCommandItemIndex + 1
        End With
    End Function

End Module
