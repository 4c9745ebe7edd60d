''' <summary>
''' Builds and returns the option list for the wbadmin get versions form: a backup-target text box,
''' a machine-name text box that depends on it, and a Help entry. Each entry takes the next Index
''' and SyntaxPosition and is stored in a slot opened by ReDim Preserve. Count is written once all
''' entries are stored. It reads the shared globalNextSyntaxPosition_ and bumps it by one per call,
''' so the positions it hands out depend on how many lists were built before it.
''' </summary>
Module WbAdmin_GetVersions
    Public Function InitializeWbAdminGetVersionsData() As MyCommandItemCollection

        ' These three header settings are the same in every wbadmin list here, and the -1
        ' selection lies below the first index, 0.
        InitializeWbAdminGetVersionsData.ExtractDataOfSelectedItemOnly = False
        InitializeWbAdminGetVersionsData.IsEndOfBranch = True
        InitializeWbAdminGetVersionsData.CurrentlySelectedItemIndex = -1

        Dim aMyCommandItem As New MyCommandItem
        ' intIndex is bumped before each use, so it ends at 2, the slot of the Help entry.
        Dim intIndex As Integer = -1
        Dim intSPs As Integer
        globalNextSyntaxPosition_ += 1
        ' Positions start one past the bumped counter: with 10 on entry, the two options and Help
        ' get 12, 13 and 14.
        intSPs = globalNextSyntaxPosition_

        ' storage location containing backup (volume /Network Share)
        aMyCommandItem = InitializeMyCommandItem()
        intIndex += 1
        intSPs += 1
        aMyCommandItem.Index = intIndex
        aMyCommandItem.DisplayName = "storage location containing backup  (volume /Network Share)"
        aMyCommandItem.Switch = "-backuptarget:"
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        aMyCommandItem.AutoQuote = True
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = intSPs
        ' The array grows by one slot per option and keeps the earlier entries; after this line it
        ' has a single slot, 0.
        ReDim Preserve InitializeWbAdminGetVersionsData.Item(intIndex)
        InitializeWbAdminGetVersionsData.Item(intIndex) = aMyCommandItem


        aMyCommandItem = InitializeMyCommandItem()
        intIndex += 1
        intSPs += 1
        aMyCommandItem.Index = intIndex
        aMyCommandItem.DisplayName = "Name of Machine to get backup details for "
        aMyCommandItem.Switch = "-machine:"
        ' Depends on the backup target option through its exact switch text "-backuptarget:".
        aMyCommandItem.DependencyPolicies = "-backuptarget:^14~24"
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        aMyCommandItem.AutoQuote = True
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = intSPs
        ReDim Preserve InitializeWbAdminGetVersionsData.Item(intIndex)
        InitializeWbAdminGetVersionsData.Item(intIndex) = aMyCommandItem

        ' Help is created with New, not InitializeMyCommandItem(), and stays the final entry.
        Dim aMyHelpItemCommandItem As New MyCommandItem
        intIndex += 1
        intSPs += 1
        aMyHelpItemCommandItem.Index = intIndex
        aMyHelpItemCommandItem.DisplayName = "Help"
        aMyHelpItemCommandItem.Switch = "-?"
        ' Only the Help entry sets ExecuteOnDBLClick and IsHelpItem, and it uses the Help colour
        ' instead of the group colour.
        aMyHelpItemCommandItem.ExecuteOnDBLClick = True
        aMyHelpItemCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        aMyHelpItemCommandItem.IsHelpItem = True
        aMyHelpItemCommandItem.SyntaxPosition = intSPs
        ReDim Preserve InitializeWbAdminGetVersionsData.Item(intIndex)
        InitializeWbAdminGetVersionsData.Item(intIndex) = aMyHelpItemCommandItem

        ' Three entries with indices 0 to 2, so Count is 3.
        InitializeWbAdminGetVersionsData.Count = intIndex + 1
    End Function
End Module
