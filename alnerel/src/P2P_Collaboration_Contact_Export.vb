''' <summary>
''' Builds the leaf parameter list for exporting the own contact: one required, auto-quoted
''' file-name text box using the filename= switch, then Help. Positions continue from the contact
''' level of 5, giving 6 for the file name and 7 for Help. The list is marked end of branch and
''' extracts all its items rather than only a selected one.
''' </summary>
Module P2P_Collaboration_Contact_Export

    Public Function InitializeNetshP2PCollaborationContactExportData() As MyCommandItemCollection
        '------------------- P2P Collaboration Contact Export -----------------------------
        Dim Dat As New MyCommandItemCollection
        Dat.ExtractDataOfSelectedItemOnly = False
        Dat.IsEndOfBranch = True
        Dat.CurrentlySelectedItemIndex = -1

        Dim i As Integer = -1
        Dim x As New MyCommandItem
        Dim SyntaxPosition As Integer = 5

        x = InitializeMyCommandItem()
        i = i + 1
        SyntaxPosition = SyntaxPosition + 1
        x.Index = i
        x.DisplayName = "File Name"
        x.Switch = "filename="
        x.InputControlType = InputControlTypeEnum.TextBox
        ' Browsing is FileSave here, where the import list uses FileOpen; otherwise the two lists
        ' match field for field.
        x.BrowseDialogType = BrowseDialogTypeStruct.FileSave
        x.IsRequired = True
        x.AutoQuote = True
        ' This flag is set together with the filename= switch; the Delete peer name, which has no
        ' switch, leaves it unset.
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
