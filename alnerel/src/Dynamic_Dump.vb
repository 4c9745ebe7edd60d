Module Dynamic_Dump

    Public Function InitializeNetshIPSecurityDynamicDumpData() As MyCommandItemCollection
        Dim m As New MyCommandItemCollection
        ' The size is fixed up front: Count 2 and upper bound 1 give slots 0 and 1, which the two
        ' blocks below fill. A third item needs both values raised.
        m.Count = 2
        ReDim m.Item(1)

        ' this is a group of command items not a selection list 
        m.ExtractDataOfSelectedItemOnly = False
        m.IsEndOfBranch = True          ' this is a terminal command item
        m.CurrentlySelectedItemIndex = -1                 ' no preselected default
        ' the above statement is essential otherwise one of the first items willl be selected by default when one goes to its parent
        m.ParentName = "Netsh ipsec dynamic Dump"

        With m
            ' The If True blocks only give each x its own scope, so the name can be reused.
            If True Then
                Dim x As New MyCommandItem
                x.Index = 0
                x.DisplayName = "Output To File"
                ' "> " redirects output into the path chosen with the file-save browser, with
                ' AutoQuote set for that path.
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
                ' Help sits after the output item, at 8 against 7.
                x.SyntaxPosition = 8
                .Item(1) = x
            End If
            Return m
        End With
    End Function

End Module
