''' <summary>
''' Builds the leaf parameter list for showing contact data from an XML file: one required,
''' auto-quoted file-name text box using the filename= switch and file-open browsing, then Help. Its
''' counter starts at the show level of 6 and is incremented before each entry, so the file name
''' sits at 7 and Help at 8.
''' </summary>
Module P2P_Collaboration_Contact_Show_XMLFile

    Public Function InitializeNetshP2PCollaborationContactShowXMLFileData() As MyCommandItemCollection
        '------------------- P2P Collaboration Contact Show XMLFile -----------------------------
        Dim Dat As New MyCommandItemCollection
        Dat.ExtractDataOfSelectedItemOnly = False
        Dat.IsEndOfBranch = True
        Dat.CurrentlySelectedItemIndex = -1

        Dim i As Integer = -1
        Dim x As New MyCommandItem
        ' The counter starts at the show submenu's own position, so the first increment puts the
        ' field one level below that submenu.
        Dim SyntaxPosition As Integer = 6

        x = InitializeMyCommandItem()
        i = i + 1
        SyntaxPosition = SyntaxPosition + 1
        x.Index = i
        x.DisplayName = "File Name"
        x.Switch = "filename="
        x.InputControlType = InputControlTypeEnum.TextBox
        x.BrowseDialogType = BrowseDialogTypeStruct.FileOpen
        x.IsRequired = True
        x.AutoQuote = True
        ' This is the label|pattern form used by .NET file dialog filters, limiting choices to
        ' *.xml; no other file-name field in this branch sets a filter.
        x.FileFilterString = "XML files(*.xml)|*.xml"
        x.ConcatenateTextValueToPrevText = True
        x.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        x.SyntaxPosition = SyntaxPosition
        ReDim Preserve Dat.Item(i)
        Dat.Item(i) = x

        Dim help As MyCommandItem
        help = New MyCommandItem
        i = i + 1
        SyntaxPosition = SyntaxPosition + 1
        help.Index = i
        help.DisplayName = "Help"
        help.Switch = "?"
        help.ExecuteOnDBLClick = True
        help.PermanentBgColor = globalHelpItemBackgroundColoR_
        help.IsHelpItem = True
        help.SyntaxPosition = SyntaxPosition
        ReDim Preserve Dat.Item(i)
        Dat.Item(i) = help

        Dat.Count = i + 1

        Return Dat
        '------------------------------------------------------
    End Function


End Module
