''' <summary>
''' Builds the choice level for import, with four sub-commands (set, merge, compare and blobsize),
''' each carrying its own child list, plus a help choice. Unlike the leaf lists,
''' ExtractDataOfSelectedItemOnly is True and IsEndOfBranch is left unset. Fields are written
''' directly into each array slot instead of being built in a local. Around the child builder calls
''' it raises globalNextSyntaxPosition_ by one and lowers it afterward, so children number their
''' entries after this level's position and the global returns to its entry value for whatever runs
''' next.
''' </summary>
Module Initialize_DFSUtil_Root_Import_Data

    Function InitializeDFSUtilRootImportData() As MyCommandItemCollection


        InitializeDFSUtilRootImportData.ExtractDataOfSelectedItemOnly = True
        InitializeDFSUtilRootImportData.CurrentlySelectedItemIndex = -1


        Dim CurrentItemIndex As Integer
        Dim k As MyCommandItem


        CurrentItemIndex = -1
        ' This runs before the child builders, which read globalNextSyntaxPosition_ as their base.
        ' With 1 on entry, every choice here sits at 2 and each child list starts at 3.
        globalNextSyntaxPosition_ += 1
        ' CurrentItemIndex starts at -1, so this first increment makes Set slot 0.
        CurrentItemIndex += 1
        ' ReDim Preserve must run before the field writes below so that the slot exists and
        ' earlier choices are kept.
        ReDim Preserve InitializeDFSUtilRootImportData.Item(CurrentItemIndex)
        InitializeDFSUtilRootImportData.Item(CurrentItemIndex).DisplayName = "Set"
        InitializeDFSUtilRootImportData.Item(CurrentItemIndex).Description = "Import and overwrite an existing namespace"
        ' All five choices share this single raised position, unlike the leaf lists, where each
        ' item takes the next number.
        InitializeDFSUtilRootImportData.Item(CurrentItemIndex).SyntaxPosition = globalNextSyntaxPosition_
        InitializeDFSUtilRootImportData.Item(CurrentItemIndex).Switch = "set"
        InitializeDFSUtilRootImportData.Item(CurrentItemIndex).Index = CurrentItemIndex
        ' The child builder runs now, while the global is still raised. It only reads the global,
        ' so each of the four children gets the same base, and their numbers overlap with each
        ' other but not with this level.
        InitializeDFSUtilRootImportData.Item(CurrentItemIndex).SubCommandsCollection = InitializeDFSUtilRootImportSetData()


        CurrentItemIndex += 1
        ReDim Preserve InitializeDFSUtilRootImportData.Item(CurrentItemIndex)
        InitializeDFSUtilRootImportData.Item(CurrentItemIndex).DisplayName = "Merge"
        InitializeDFSUtilRootImportData.Item(CurrentItemIndex).Description = "Import folder, folder targets and configuration information for a namespace from a file and merge existing folders and folder targets"
        InitializeDFSUtilRootImportData.Item(CurrentItemIndex).SyntaxPosition = globalNextSyntaxPosition_
        InitializeDFSUtilRootImportData.Item(CurrentItemIndex).Switch = "merge"
        InitializeDFSUtilRootImportData.Item(CurrentItemIndex).Index = CurrentItemIndex
        InitializeDFSUtilRootImportData.Item(CurrentItemIndex).SubCommandsCollection = InitializeDFSUtilRootImportMergeData()


        CurrentItemIndex += 1
        ReDim Preserve InitializeDFSUtilRootImportData.Item(CurrentItemIndex)
        InitializeDFSUtilRootImportData.Item(CurrentItemIndex).DisplayName = "Compare"
        InitializeDFSUtilRootImportData.Item(CurrentItemIndex).Description = "Compare a namespace with another namespace"
        InitializeDFSUtilRootImportData.Item(CurrentItemIndex).SyntaxPosition = globalNextSyntaxPosition_
        InitializeDFSUtilRootImportData.Item(CurrentItemIndex).Switch = "compare"
        InitializeDFSUtilRootImportData.Item(CurrentItemIndex).Index = CurrentItemIndex
        InitializeDFSUtilRootImportData.Item(CurrentItemIndex).SubCommandsCollection = InitializeDFSUtilRootImportCompareData()


        CurrentItemIndex += 1
        ReDim Preserve InitializeDFSUtilRootImportData.Item(CurrentItemIndex)
        InitializeDFSUtilRootImportData.Item(CurrentItemIndex).DisplayName = "Blob Size"
        InitializeDFSUtilRootImportData.Item(CurrentItemIndex).Description = "Display the approximate AD DS blob size"
        InitializeDFSUtilRootImportData.Item(CurrentItemIndex).SyntaxPosition = globalNextSyntaxPosition_
        InitializeDFSUtilRootImportData.Item(CurrentItemIndex).Switch = "blobsize"
        InitializeDFSUtilRootImportData.Item(CurrentItemIndex).Index = CurrentItemIndex
        InitializeDFSUtilRootImportData.Item(CurrentItemIndex).SubCommandsCollection = InitializeDFSUtilRootImportBlobSizeData()


        CurrentItemIndex += 1
        ReDim Preserve InitializeDFSUtilRootImportData.Item(CurrentItemIndex)
        ' The help choice has no Description or SubCommandsCollection and sets neither
        ' PermanentBgColor nor IsHelpItem, unlike the help entries built inside the leaf lists.
        InitializeDFSUtilRootImportData.Item(CurrentItemIndex).DisplayName = "Help"
        InitializeDFSUtilRootImportData.Item(CurrentItemIndex).SyntaxPosition = globalNextSyntaxPosition_
        InitializeDFSUtilRootImportData.Item(CurrentItemIndex).Switch = "/?"
        InitializeDFSUtilRootImportData.Item(CurrentItemIndex).ExecuteOnDBLClick = True
        InitializeDFSUtilRootImportData.Item(CurrentItemIndex).Index = CurrentItemIndex


        ' This lowers the global back to its entry value, so with 1 on entry it ends at 1 again.
        ' With no Try/Finally, this runs only if all four child builders return normally.
        globalNextSyntaxPosition_ -= 1


        ' Five choices fill indexes 0 to 4, so Count is 5.
        InitializeDFSUtilRootImportData.Count = CurrentItemIndex + 1

        Return InitializeDFSUtilRootImportData

    End Function

End Module
