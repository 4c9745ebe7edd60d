''' <summary>
''' Builds and returns the option list for the wbadmin restore catalog form: a required
''' backup-target text box, a machine-name text box tied to it, a -quiet check box and Help. Entries
''' are appended in order, each taking the next Index and SyntaxPosition and a slot opened by ReDim
''' Preserve, and Count is written last. It bumps the shared globalNextSyntaxPosition_ once per call
''' and numbers its entries from there, so the order in which the lists are built decides their
''' positions.
''' </summary>
Module WbAdmin_RestoreCatalog
    Public Function InitializeWbAdminRestoreCatalogData() As MyCommandItemCollection

        InitializeWbAdminRestoreCatalogData.ExtractDataOfSelectedItemOnly = False
        InitializeWbAdminRestoreCatalogData.IsEndOfBranch = True
        InitializeWbAdminRestoreCatalogData.CurrentlySelectedItemIndex = -1

        Dim aMyCommandItem As New MyCommandItem
        ' Starting at -1 and bumped before each use, intIndex reaches 3 for Help, matching the
        ' four array slots.
        Dim intIndex As Integer = -1
        Dim intSPs As Integer
        ' As in the other lists, the counter moves by one per call; with 10 on entry, the entries
        ' get positions 12 to 15.
        globalNextSyntaxPosition_ += 1
        intSPs = globalNextSyntaxPosition_

        aMyCommandItem = InitializeMyCommandItem()
        intIndex += 1
        intSPs += 1
        aMyCommandItem.Index = intIndex
        aMyCommandItem.DisplayName = "storage location containing backup catalog (volume /NetworkShare)"
        aMyCommandItem.Switch = "-backuptarget:"
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        ' Required here, while the start-backup list leaves the same switch optional.
        aMyCommandItem.IsRequired = True
        aMyCommandItem.AutoQuote = True
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = intSPs
        ReDim Preserve InitializeWbAdminRestoreCatalogData.Item(intIndex)
        InitializeWbAdminRestoreCatalogData.Item(intIndex) = aMyCommandItem

        ' A new item is taken before the machine option, so it does not keep the IsRequired True
        ' that was set on the -backuptarget: item.
        aMyCommandItem = InitializeMyCommandItem()
        intIndex += 1
        intSPs += 1
        aMyCommandItem.Index = intIndex
        aMyCommandItem.DisplayName = "Name of Machine to recover catalog for"
        aMyCommandItem.Switch = "-machine:"
        ' The text before "^" must equal the Switch above, "-backuptarget:".
        aMyCommandItem.DependencyPolicies = "-backuptarget:^14~24"
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ' Unlike the -backuptarget: option, this text box sets no BrowseDialogType.
        aMyCommandItem.AutoQuote = True
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = intSPs
        ReDim Preserve InitializeWbAdminRestoreCatalogData.Item(intIndex)
        InitializeWbAdminRestoreCatalogData.Item(intIndex) = aMyCommandItem

        ' As a CheckBox, -quiet sets neither AutoQuote nor ConcatenateTextValueToPrevText, and it
        ' has no DependencyPolicies.
        aMyCommandItem = InitializeMyCommandItem()
        intIndex += 1
        intSPs += 1
        aMyCommandItem.Index = intIndex
        aMyCommandItem.DisplayName = "run command without prompts"
        aMyCommandItem.Switch = "-quiet"
        aMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = intSPs
        ReDim Preserve InitializeWbAdminRestoreCatalogData.Item(intIndex)
        InitializeWbAdminRestoreCatalogData.Item(intIndex) = aMyCommandItem

        ' Help is added after -quiet and takes Index 3; with the counter at 10 on entry, its
        ' SyntaxPosition is 15.
        Dim aMyHelpItemCommandItem As New MyCommandItem
        intIndex += 1
        intSPs += 1
        aMyHelpItemCommandItem.Index = intIndex
        aMyHelpItemCommandItem.DisplayName = "Help"
        aMyHelpItemCommandItem.Switch = "-?"
        aMyHelpItemCommandItem.ExecuteOnDBLClick = True
        aMyHelpItemCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        aMyHelpItemCommandItem.IsHelpItem = True
        aMyHelpItemCommandItem.SyntaxPosition = intSPs
        ReDim Preserve InitializeWbAdminRestoreCatalogData.Item(intIndex)
        InitializeWbAdminRestoreCatalogData.Item(intIndex) = aMyHelpItemCommandItem

        ' Four entries with indices 0 to 3, so Count is 4.
        InitializeWbAdminRestoreCatalogData.Count = intIndex + 1
    End Function
End Module
