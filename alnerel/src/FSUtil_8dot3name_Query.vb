' Builds the two-entry option list for querying 8dot3 name settings on a volume: a volume path
' text box with a folder browse dialog, followed by a help entry. Entries are appended one at a
' time with ReDim Preserve. Each entry's slot and syntax position come from running counters, and
' Count is derived from the final slot index.
Imports WizControlsNamespace

Module FSUtil_8dot3name_Query

    Public Function InitializeFSUtil8dot3nameQueryData() As MyCommandItemCollection

        Dim TempVolumePathCollection As MyCommandItemCollection
        TempVolumePathCollection.ExtractDataOfSelectedItemOnly = False
        TempVolumePathCollection.IsEndOfBranch = True
        TempVolumePathCollection.CurrentlySelectedItemIndex = -1

        Dim TempVolumePathItem As MyCommandItem

        ' IdxCnt starts at -1 and is raised before each use, so the first entry lands in slot 0.
        ' If globalNextSyntaxPosition_ is 1, Volume Path gets position 2 and Help gets 3.
        Dim IdxCnt As Integer = -1, SyntPosCnt As Integer = globalNextSyntaxPosition_


        ' The entry is created by InitializeMyCommandItem(), as in DmDiag, and the fields set
        ' below then override that helper's starting values.
        TempVolumePathItem = InitializeMyCommandItem()

        IdxCnt = IdxCnt + 1 : SyntPosCnt = SyntPosCnt + 1

        TempVolumePathItem.Index = IdxCnt
        TempVolumePathItem.DisplayName = "Volume Path"
        TempVolumePathItem.InputControlType = InputControlTypeEnum.TextBox
        TempVolumePathItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        TempVolumePathItem.AutoQuote = True
        TempVolumePathItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        TempVolumePathItem.SyntaxPosition = SyntPosCnt
        ' ReDim Preserve makes Item one slot long here and two slots long for Help, and entry 0 is
        ' kept when it grows.
        ReDim Preserve TempVolumePathCollection.Item(IdxCnt)
        TempVolumePathCollection.Item(IdxCnt) = TempVolumePathItem

        ' Unlike the Volume Path entry, HelpItem is filled in without first being assigned from
        ' New or InitializeMyCommandItem.
        Dim HelpItem As MyCommandItem
        IdxCnt = IdxCnt + 1 : SyntPosCnt = SyntPosCnt + 1

        HelpItem.Index = IdxCnt
        HelpItem.DisplayName = "Help"
        HelpItem.Switch = ""
        HelpItem.ExecuteOnDBLClick = True
        HelpItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        HelpItem.IsHelpItem = True
        HelpItem.SyntaxPosition = SyntPosCnt
        ReDim Preserve TempVolumePathCollection.Item(IdxCnt)
        TempVolumePathCollection.Item(IdxCnt) = HelpItem

        ' With two entries IdxCnt ends at 1, so Count becomes 2.
        TempVolumePathCollection.Count = IdxCnt + 1

        Return TempVolumePathCollection
    End Function

End Module
