''' <summary>
''' Builds the parameter list for deleting a contact: a required, auto-quoted text field for the
''' peer name, followed by a Help entry. It is a leaf list, marked end of branch and set to extract
''' all its items, not only a selected one. Its positions continue from the contact level of 5, so
''' the field sits at 6 and Help at 7.
''' </summary>
Module P2P_Collaboration_Contact_Delete

    Public Function InitializeNetshP2PCollaborationContactDeleteData() As MyCommandItemCollection
        '------------------- P2P Collaboration Contact Delete -----------------------------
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
        ' No Switch is set here, unlike the filename= fields of the export and import lists.
        x.DisplayName = "Peer Name"
        x.InputControlType = InputControlTypeEnum.TextBox
        x.IsRequired = True
        x.AutoQuote = True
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
        ' Help is built with New rather than InitializeMyCommandItem, and it takes the position
        ' after the last field.
        help.IsHelpItem = True
        help.SyntaxPosition = SyntaxPosition
        ReDim Preserve Dat.Item(i)
        Dat.Item(i) = help

        Dat.Count = i + 1

        Return Dat
        '------------------------------------------------------
    End Function


End Module
