''' <summary>
''' Builds the leaf input list for starting a resource manager: three folder path fields, of which
''' only the first is required, then Help. A local iSyntaxLevel starts one above
''' globalNextSyntaxPosition_ and rises by one per item, so the inputs and Help take consecutive
''' positions. The global is only read, so the raise and lower done by the caller around this call
''' set the base. Each input comes from InitializeMyCommandItem, is filled in, then is appended at
''' iCount with ReDim Preserve.
''' </summary>
Module FSUtil_Resource_Start
    'subcommand
    Function InitializeFSUtilResourceStartData() As MyCommandItemCollection

        Dim ResourceStart As MyCommandItemCollection
        ResourceStart = New MyCommandItemCollection
        Dim tmpMyCommandItem As MyCommandItem

        tmpMyCommandItem = New MyCommandItem

        ' A leaf list: False here with IsEndOfBranch True, while the menus above it set it True.
        ResourceStart.ExtractDataOfSelectedItemOnly = False
        ResourceStart.IsEndOfBranch = True


        ' iCount starts at -1 so the first item lands at index 0. After Help it is 3.
        Dim iCount As Integer = -1

        ResourceStart.CurrentlySelectedItemIndex = -1

        Dim iSyntaxLevel As Integer

        ' This reads globalNextSyntaxPosition_ without changing it, so the caller must have raised it
        ' already. Each item takes the next level: with the global at 3, the paths get 4, 5 and 6,
        ' and Help gets 7.
        iSyntaxLevel = globalNextSyntaxPosition_

        iSyntaxLevel = iSyntaxLevel + 1

        tmpMyCommandItem = InitializeMyCommandItem()

        iCount = iCount + 1

        tmpMyCommandItem.Index = iCount
        tmpMyCommandItem.DisplayName = "RM root pathname"
        tmpMyCommandItem.Switch = ""
        tmpMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tmpMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        ' Only the root path sets IsRequired. The two log paths leave it at its default.
        tmpMyCommandItem.IsRequired = True
        tmpMyCommandItem.AutoQuote = True
        tmpMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpMyCommandItem.SyntaxPosition = iSyntaxLevel
        ReDim Preserve ResourceStart.Item(iCount)
        ResourceStart.Item(iCount) = tmpMyCommandItem


        tmpMyCommandItem = InitializeMyCommandItem()
        iCount = iCount + 1
        ' Both counters step together, so Index k always gets SyntaxPosition base+1+k. For
        ' example, with a base of 3, index 2 gets 6.
        iSyntaxLevel = iSyntaxLevel + 1

        tmpMyCommandItem.Index = iCount
        tmpMyCommandItem.DisplayName = "RM log pathname"
        tmpMyCommandItem.Switch = ""
        tmpMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tmpMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        tmpMyCommandItem.AutoQuote = True
        tmpMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpMyCommandItem.SyntaxPosition = iSyntaxLevel
        ReDim Preserve ResourceStart.Item(iCount)
        ResourceStart.Item(iCount) = tmpMyCommandItem

        tmpMyCommandItem = InitializeMyCommandItem()
        iCount = iCount + 1
        iSyntaxLevel = iSyntaxLevel + 1

        tmpMyCommandItem.Index = iCount
        tmpMyCommandItem.DisplayName = "TM log pathname"
        tmpMyCommandItem.Switch = ""
        tmpMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        tmpMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        tmpMyCommandItem.AutoQuote = True
        tmpMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        tmpMyCommandItem.SyntaxPosition = iSyntaxLevel
        ReDim Preserve ResourceStart.Item(iCount)
        ResourceStart.Item(iCount) = tmpMyCommandItem

        'help command pinned at the end

        Dim ResourceStartHelp As MyCommandItem
        ' Help is made with New rather than InitializeMyCommandItem. It carries the help colour
        ' and IsHelpItem instead of an input control.
        ResourceStartHelp = New MyCommandItem
        iCount = iCount + 1
        iSyntaxLevel = iSyntaxLevel + 1

        ResourceStartHelp.Index = iCount


        ResourceStartHelp.DisplayName = "Help"

        ResourceStartHelp.Switch = ""

        ResourceStartHelp.ExecuteOnDBLClick = True

        ResourceStartHelp.PermanentBgColor = globalHelpItemBackgroundColoR_
        ResourceStartHelp.IsHelpItem = True

        ' This is the last level taken, base plus 4.
        ResourceStartHelp.SyntaxPosition = iSyntaxLevel

        ' ReDim Preserve grows the array to four slots without losing the three inputs.
        ReDim Preserve ResourceStart.Item(iCount)
        ResourceStart.Item(iCount) = ResourceStartHelp

        'commands count
        ResourceStart.Count = iCount + 1


        ' Count, set just above, is 4, one more than the final iCount of 3.
        InitializeFSUtilResourceStartData = ResourceStart
    End Function

End Module
