Module IPSecurity_Dump

    Public Function InitializeNetshIPSecurityDumpData() As MyCommandItemCollection
        Dim m As New MyCommandItemCollection
        ' Count and the upper bound of 1 are set together for exactly two items at slots 0 and 1.
        ' Both must change if an item is added.
        m.Count = 2
        ReDim m.Item(1)

        ' this is a group of command items not a selection list 
        m.ExtractDataOfSelectedItemOnly = False
        m.IsEndOfBranch = True          ' this is a terminal command item
        m.CurrentlySelectedItemIndex = -1                 ' no preselected default
        ' the above statement is essential otherwise one of the first items willl be selected by default when one goes to its parent
        m.ParentName = "Netsh ipsec Dump"

        With m
            If True Then
                Dim x As New MyCommandItem
                x.Index = 0
                x.DisplayName = "Output To File"
                ' Sends output into the file picked in the save dialog. Position 7 puts it before
                ' Help at 8.
                x.Switch = "> "
                x.InputControlType = InputControlTypeEnum.TextBox
                x.BrowseDialogType = BrowseDialogTypeStruct.FileSave
                x.AutoQuote = True
                x.ConcatenateTextValueToPrevText = True
                x.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
                x.SyntaxPosition = 7
                .Item(0) = x
            End If
            If True Then
                Dim x As New MyCommandItem
                x.Index = 1
                x.DisplayName = "Help"
                x.Switch = "/?"
                x.ExecuteOnDBLClick = True
                x.PermanentBgColor = globalHelpItemBackgroundColoR_
                x.IsHelpItem = True
                x.SyntaxPosition = 8
                .Item(1) = x
            End If
            ' Returns m from inside the With block after both slots are filled.
            Return m
        End With
    End Function

End Module
