''' <summary>
''' Builds the two leaf input lists for the tiering flag commands. One lists a volume folder to
''' query, and the other lists a volume and a flags value to set; each ends in Help. Both copy
''' globalNextSyntaxPosition_ into a local iSyntaxLevel once, then step that local by one per item,
''' so the inputs and Help take consecutive positions above the caller's level. Items are appended
''' one slot at a time with ReDim Preserve, and Count is set from the last index.
''' </summary>
Module FSUtil_Tiering_QueryFlags
    'subcommand
    Function InitializeFSUtilTieringQueryFlagsData() As MyCommandItemCollection

        ' This is the leaf list for one volume. It reads globalNextSyntaxPosition_ without changing
        ' it, so the caller must raise the level first.
        Dim TieringQueryFlags As MyCommandItemCollection
        TieringQueryFlags = New MyCommandItemCollection
        Dim tmpMyCommandItem As MyCommandItem

        tmpMyCommandItem = New MyCommandItem

        ' A leaf list: False here with IsEndOfBranch True.
        TieringQueryFlags.ExtractDataOfSelectedItemOnly = False
        TieringQueryFlags.IsEndOfBranch = True

        Dim iCount As Integer = -1

        ' -1 lies below the first valid index, 0.
        TieringQueryFlags.CurrentlySelectedItemIndex = -1

        Dim iSyntaxLevel As Integer

        iSyntaxLevel = globalNextSyntaxPosition_

        ' The first input sits one above the caller's level. With the global at 5, Volume takes 6
        ' and Help takes 7.
        iSyntaxLevel = iSyntaxLevel + 1

        tmpMyCommandItem = InitializeMyCommandItem()

        iCount = iCount + 1

        tmpMyCommandItem.Index = iCount
        tmpMyCommandItem.DisplayName = "Volume"
        tmpMyCommandItem.Switch = ""
        tmpMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tmpMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        tmpMyCommandItem.IsRequired = True
        tmpMyCommandItem.AutoQuote = True
        tmpMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpMyCommandItem.SyntaxPosition = iSyntaxLevel
        ' ReDim Preserve grows the array to iCount+1 slots and keeps the earlier items.
        ReDim Preserve TieringQueryFlags.Item(iCount)
        TieringQueryFlags.Item(iCount) = tmpMyCommandItem

        'help command pinned at the end

        Dim TieringQueryFlagsHelp As MyCommandItem
        ' Help is made with New rather than InitializeMyCommandItem. It carries IsHelpItem and the
        ' help colour instead of an input control.
        TieringQueryFlagsHelp = New MyCommandItem
        iCount = iCount + 1
        iSyntaxLevel = iSyntaxLevel + 1

        TieringQueryFlagsHelp.Index = iCount


        TieringQueryFlagsHelp.DisplayName = "Help"

        TieringQueryFlagsHelp.Switch = ""

        TieringQueryFlagsHelp.ExecuteOnDBLClick = True

        TieringQueryFlagsHelp.PermanentBgColor = globalHelpItemBackgroundColoR_
        TieringQueryFlagsHelp.IsHelpItem = True

        TieringQueryFlagsHelp.SyntaxPosition = iSyntaxLevel

        ReDim Preserve TieringQueryFlags.Item(iCount)
        TieringQueryFlags.Item(iCount) = TieringQueryFlagsHelp

        'commands count
        TieringQueryFlags.Count = iCount + 1


        ' Count, set just above, is 2, one more than the final iCount of 1.
        InitializeFSUtilTieringQueryFlagsData = TieringQueryFlags
    End Function

End Module
''' <summary>
''' Same pattern as the query list above, with a second required input. It also only reads
''' globalNextSyntaxPosition_, so its caller has to raise the level before calling it.
''' </summary>
Module FSUtil_Tiering_SetFlags
    'subcommand
    Function InitializeFSUtilTieringSetFlagsData() As MyCommandItemCollection

        Dim TieringSetFlags As MyCommandItemCollection
        TieringSetFlags = New MyCommandItemCollection
        Dim tmpMyCommandItem As MyCommandItem

        tmpMyCommandItem = New MyCommandItem

        TieringSetFlags.ExtractDataOfSelectedItemOnly = False
        TieringSetFlags.IsEndOfBranch = True


        Dim iCount As Integer = -1

        TieringSetFlags.CurrentlySelectedItemIndex = -1

        Dim iSyntaxLevel As Integer

        iSyntaxLevel = globalNextSyntaxPosition_

        ' With the global at 5, Volume takes 6, Flags takes 7 and Help takes 8.
        iSyntaxLevel = iSyntaxLevel + 1

        tmpMyCommandItem = InitializeMyCommandItem()

        iCount = iCount + 1

        tmpMyCommandItem.Index = iCount
        tmpMyCommandItem.DisplayName = "Volume"
        tmpMyCommandItem.Switch = ""
        tmpMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tmpMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        tmpMyCommandItem.IsRequired = True
        tmpMyCommandItem.AutoQuote = True
        tmpMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpMyCommandItem.SyntaxPosition = iSyntaxLevel
        ReDim Preserve TieringSetFlags.Item(iCount)
        TieringSetFlags.Item(iCount) = tmpMyCommandItem

        tmpMyCommandItem = InitializeMyCommandItem()
        iCount = iCount + 1
        iSyntaxLevel = iSyntaxLevel + 1

        tmpMyCommandItem.Index = iCount
        tmpMyCommandItem.DisplayName = "Flags"
        tmpMyCommandItem.Switch = ""
        tmpMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ' Flags is required and auto-quoted like Volume, but it has no browse dialog.
        tmpMyCommandItem.IsRequired = True
        tmpMyCommandItem.AutoQuote = True
        tmpMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpMyCommandItem.SyntaxPosition = iSyntaxLevel
        ReDim Preserve TieringSetFlags.Item(iCount)
        TieringSetFlags.Item(iCount) = tmpMyCommandItem

        'help command pinned at the end

        Dim TieringSetFlagsHelp As MyCommandItem
        TieringSetFlagsHelp = New MyCommandItem
        iCount = iCount + 1
        ' Help takes the next level after Flags.
        iSyntaxLevel = iSyntaxLevel + 1

        TieringSetFlagsHelp.Index = iCount


        TieringSetFlagsHelp.DisplayName = "Help"

        TieringSetFlagsHelp.Switch = ""

        TieringSetFlagsHelp.ExecuteOnDBLClick = True

        TieringSetFlagsHelp.PermanentBgColor = globalHelpItemBackgroundColoR_
        TieringSetFlagsHelp.IsHelpItem = True

        TieringSetFlagsHelp.SyntaxPosition = iSyntaxLevel

        ReDim Preserve TieringSetFlags.Item(iCount)
        TieringSetFlags.Item(iCount) = TieringSetFlagsHelp

        'commands count
        TieringSetFlags.Count = iCount + 1


        ' Count, set just above, is 3, one more than the final iCount of 2.
        InitializeFSUtilTieringSetFlagsData = TieringSetFlags
    End Function

End Module
