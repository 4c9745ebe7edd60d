''' <summary>
''' Builds the leaf collection for importing, with one required, auto-quoted file name field and a
''' help entry. It matches the export builder except that its browse dialog is of the open type.
''' </summary>
Module Netsh_NAP_Client_Import

    ' DESCRIPTION='Imports configuration data to a NAP client from an XML file.'

    Public Function InitializeNetshNAPClientImportData() As MyCommandItemCollection
        InitializeNetshNAPClientImportData = New MyCommandItemCollection
        With InitializeNetshNAPClientImportData
            .ExtractDataOfSelectedItemOnly = False
            .IsEndOfBranch = True
            .CurrentlySelectedItemIndex = -1

            Dim Item As New MyCommandItem
            Dim MyCommandItemIndex As Integer = -1
            Dim syntaxPos As Integer = 5
            Item = InitializeMyCommandItem()
            MyCommandItemIndex += 1
            syntaxPos += 1
            Item.Index = MyCommandItemIndex
            Item.DisplayName = "File name"
            Item.Switch = "filename="
            Item.InputControlType = InputControlTypeEnum.TextBox
            ' FileOpen marks the dialog as one that picks an existing file to read, where export
            ' uses FileSave.
            Item.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
            Item.IsRequired = True
            Item.AutoQuote = True
            ' The filter has a label and a pattern split by a pipe, so the dialog lists only .xml
            ' files.
            Item.FileFilterString = "XML files(*.xml)|*.xml"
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
            ' File name at 6 and help at 7 leave the index at 1, so Count is 2.
            .Count = MyCommandItemIndex + 1
        End With
    End Function

End Module
