' Builds the option list for the DmDiag command. The list has three entries: a "-v" checkbox, a
' "-f" text box with a save-file browse dialog, and a "/?" help entry. Each entry takes its slot
' and its syntax position from two running counters, and is appended to the collection's Item
' array, which grows one slot at a time. Count is set last so that it matches the array length.
Imports WizControlsNamespace

Module DmDiag

    ''' <summary>
    ''' Uses the same counter pattern as the other option lists: three entries in slots 0 to 2, with
    ''' positions continuing from globalNextSyntaxPosition_.
    ''' </summary>
    Public Function InitializeDmDiagData() As MyCommandItemCollection
        Dim TempDmDiagCollection As MyCommandItemCollection
        ' A new collection starts with CurrentlySelectedItemIndex at -1, which lies outside the
        ' 0-based slots, so no entry begins selected.
        TempDmDiagCollection.ExtractDataOfSelectedItemOnly = False
        TempDmDiagCollection.IsEndOfBranch = True
        TempDmDiagCollection.CurrentlySelectedItemIndex = -1

        Dim TempCommandItem As MyCommandItem
        TempCommandItem = New MyCommandItem()

        ' With globalNextSyntaxPosition_ at 5, IdxCnt runs 0, 1, 2 and the three entries get
        ' SyntaxPosition 6, 7 and 8.
        Dim IdxCnt As Integer = -1, SyntPosCnt As Integer = globalNextSyntaxPosition_


        TempCommandItem = InitializeMyCommandItem()
        IdxCnt = IdxCnt + 1 : SyntPosCnt = SyntPosCnt + 1

        TempCommandItem.Index = IdxCnt
        TempCommandItem.DisplayName = "Verbose Output"
        TempCommandItem.Switch = "-v"
        TempCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        TempCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempCommandItem.SyntaxPosition = SyntPosCnt
        ' ReDim Preserve grows Item to IdxCnt + 1 slots and keeps the earlier entries, so each
        ' append must come after its counter increment.
        ReDim Preserve TempDmDiagCollection.Item(IdxCnt)
        TempDmDiagCollection.Item(IdxCnt) = TempCommandItem

        TempCommandItem = InitializeMyCommandItem()
        IdxCnt = IdxCnt + 1 : SyntPosCnt = SyntPosCnt + 1

        TempCommandItem.Index = IdxCnt
        TempCommandItem.DisplayName = "Output File"
        TempCommandItem.Switch = "-f"
        TempCommandItem.BrowseDialogType = BrowseDialogTypeStruct.FileSave
        TempCommandItem.InputControlType = InputControlTypeEnum.TextBox
        TempCommandItem.AutoQuote = True
        TempCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempCommandItem.SyntaxPosition = SyntPosCnt
        ReDim Preserve TempDmDiagCollection.Item(IdxCnt)
        TempDmDiagCollection.Item(IdxCnt) = TempCommandItem

        ' Help is built with New MyCommandItem() rather than InitializeMyCommandItem(), so it
        ' starts without whatever values that helper gives the two option entries.
        Dim HelpItem As MyCommandItem
        HelpItem = New MyCommandItem()
        IdxCnt = IdxCnt + 1 : SyntPosCnt = SyntPosCnt + 1

        HelpItem.Index = IdxCnt
        HelpItem.DisplayName = "Help"
        HelpItem.Switch = "/?"
        HelpItem.ExecuteOnDBLClick = True
        HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpItem.IsHelpItem = True
        HelpItem.SyntaxPosition = SyntPosCnt
        ReDim Preserve TempDmDiagCollection.Item(IdxCnt)
        TempDmDiagCollection.Item(IdxCnt) = HelpItem

        ' Count is set last from the final slot index: 2 + 1 = 3 entries.
        TempDmDiagCollection.Count = IdxCnt + 1

        Return TempDmDiagCollection

    End Function


End Module
