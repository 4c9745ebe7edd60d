''' <summary>
''' Builds the item list for one leaf command that maps a Windows domain either to a NIS domain or
''' to a password-and-group-files folder. The function repeats one block per item: it gets a fresh
''' item from InitializeMyCommandItem, advances both the array index and a local syntax-position
''' counter, fills in the fields, then grows the result array by one and stores the item. The local
''' counter starts from the shared globalNextSyntaxPosition_, and the global is advanced by only one
''' per call. Items come out in command-line order: connection items, one skipped position, then the
''' domain items.
''' </summary>
Module MapAdmin_AddDomainMap

    ''' <summary>
    ''' Leaf for mapping a Windows domain to a NIS domain or to password and group files. The
    ''' connection items match MapAdmin_Add, including their shared group numbers.
    ''' </summary>
    Function InitializeMapAdminAddDomainMapData() As MyCommandItemCollection
        InitializeMapAdminAddDomainMapData.ExtractDataOfSelectedItemOnly = False
        InitializeMapAdminAddDomainMapData.IsEndOfBranch = True 'since this is it at the lowest subfeature level. There's no more selectable options beyond this node
        ' Starts with no item selected; -1 lies below the first valid index of 0.
        InitializeMapAdminAddDomainMapData.CurrentlySelectedItemIndex = -1

        Dim defaultValueItem As New MyCommandItem
        ' Starts at -1 so that the first increment gives index 0, which serves as both the item's
        ' Index and the new upper bound of the array.
        Dim lastIndex As Integer = -1

        ' The global moves by one per call, and the local copy counts on from there. With the
        ' global at 3 beforehand, it becomes 4 and the items get computer 5, user 6, password 7,
        ' Windows Domain 9, NIS domain 10, NIS Server 11 and files path 12, with 8 skipped.
        globalNextSyntaxPosition_ += 1
        Dim mapAdminSyntaxPosition As Integer = globalNextSyntaxPosition_
        '_______________________________________________________________________________________________________
        defaultValueItem = InitializeMyCommandItem()
        lastIndex += 1
        ' The position is raised before it is used, so the first item sits one above the value
        ' taken from the global.
        mapAdminSyntaxPosition += 1
        defaultValueItem.Index = lastIndex
        ' Computer has no Switch, so its value is placed by position alone.
        defaultValueItem.DisplayName = "computer"
        ' Groups 54, 52 and 53 are the same numbers that the Backup and Configure leaves give
        ' their computer, user and password items.
        defaultValueItem.SharedValuesGroupIndex = 54
        defaultValueItem.InputControlType = InputControlTypeEnum.TextBox
        defaultValueItem.AutoQuote = True
        defaultValueItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        defaultValueItem.SyntaxPosition = mapAdminSyntaxPosition
        ' ReDim Preserve grows the array by one slot and keeps the items already stored, so
        ' earlier entries survive each step.
        ReDim Preserve InitializeMapAdminAddDomainMapData.Item(lastIndex)
        InitializeMapAdminAddDomainMapData.Item(lastIndex) = defaultValueItem
        '_______________________________________________________________________________________________________
        defaultValueItem = InitializeMyCommandItem()
        lastIndex += 1
        mapAdminSyntaxPosition += 1
        defaultValueItem.Index = lastIndex
        defaultValueItem.DisplayName = "user"
        defaultValueItem.Switch = "-u"
        defaultValueItem.SharedValuesGroupIndex = 52
        defaultValueItem.BrowseDialogType = BrowseDialogTypeStruct.Users
        defaultValueItem.InputControlType = InputControlTypeEnum.TextBox
        defaultValueItem.AutoQuote = True
        defaultValueItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        defaultValueItem.SyntaxPosition = mapAdminSyntaxPosition
        ReDim Preserve InitializeMapAdminAddDomainMapData.Item(lastIndex)
        InitializeMapAdminAddDomainMapData.Item(lastIndex) = defaultValueItem
        '_______________________________________________________________________________________________________
        defaultValueItem = InitializeMyCommandItem()
        lastIndex += 1
        mapAdminSyntaxPosition += 1
        defaultValueItem.Index = lastIndex
        defaultValueItem.DisplayName = "password"
        defaultValueItem.Switch = "-p"
        defaultValueItem.SharedValuesGroupIndex = 53
        defaultValueItem.InputControlType = InputControlTypeEnum.TextBox
        ' Marks the value as a password, unlike the other text boxes here.
        defaultValueItem.IsPassword = True
        defaultValueItem.AutoQuote = True
        defaultValueItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        defaultValueItem.SyntaxPosition = mapAdminSyntaxPosition
        ReDim Preserve InitializeMapAdminAddDomainMapData.Item(lastIndex)
        InitializeMapAdminAddDomainMapData.Item(lastIndex) = defaultValueItem

        ' Unused position between the connection items and the domain items, as in MapAdmin_Add.
        mapAdminSyntaxPosition += 1


        '-admin addDomainMap
        '_______________________________________________________________________________________________________
        defaultValueItem = InitializeMyCommandItem()
        lastIndex += 1
        mapAdminSyntaxPosition += 1
        defaultValueItem.Index = lastIndex
        defaultValueItem.DisplayName = "Windows Domain"
        ' The Windows domain has no dependency and is placed before the -y/-f choice.
        defaultValueItem.Switch = "-d"
        defaultValueItem.InputControlType = InputControlTypeEnum.TextBox
        defaultValueItem.IsRequired = True
        defaultValueItem.AutoQuote = True
        defaultValueItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        defaultValueItem.SyntaxPosition = mapAdminSyntaxPosition
        ReDim Preserve InitializeMapAdminAddDomainMapData.Item(lastIndex)
        InitializeMapAdminAddDomainMapData.Item(lastIndex) = defaultValueItem
        '_______________________________________________________________________________________________________
        defaultValueItem = InitializeMyCommandItem()
        lastIndex += 1
        mapAdminSyntaxPosition += 1
        defaultValueItem.Index = lastIndex
        defaultValueItem.DisplayName = "NIS domain"
        defaultValueItem.Switch = "-y"
        ' -y and -f mirror each other: each is required, each names the other with code 14 and
        ' second code 0, and each lists the other as exclusive.
        defaultValueItem.DependencyPolicies = "-f^14~0" '#14 = cxEmpty
        ' The exclusion with -f is declared here and again on -f. Both must change together.
        defaultValueItem.ExclusiveList = "-f-" '"-f" makes this exclusive of "-f"
        defaultValueItem.InputControlType = InputControlTypeEnum.TextBox
        defaultValueItem.IsRequired = True
        defaultValueItem.AutoQuote = True
        defaultValueItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        defaultValueItem.SyntaxPosition = mapAdminSyntaxPosition
        ReDim Preserve InitializeMapAdminAddDomainMapData.Item(lastIndex)
        InitializeMapAdminAddDomainMapData.Item(lastIndex) = defaultValueItem
        '_______________________________________________________________________________________________________
        defaultValueItem = InitializeMyCommandItem()
        lastIndex += 1
        mapAdminSyntaxPosition += 1
        defaultValueItem.Index = lastIndex
        defaultValueItem.DisplayName = "NIS Server"
        defaultValueItem.Switch = "-n"
        ' Tied to -y and not to -f. Not marked required, so it may be left out.
        defaultValueItem.DependencyPolicies = "-y^14~24" '#14 = cxEmpty, #24 = MustSupplySwitch*(bitmask)
        defaultValueItem.InputControlType = InputControlTypeEnum.TextBox
        defaultValueItem.AutoQuote = True
        defaultValueItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        defaultValueItem.SyntaxPosition = mapAdminSyntaxPosition
        ReDim Preserve InitializeMapAdminAddDomainMapData.Item(lastIndex)
        InitializeMapAdminAddDomainMapData.Item(lastIndex) = defaultValueItem

        '_______________________________________________________________________________________________________
        defaultValueItem = InitializeMyCommandItem()
        lastIndex += 1
        mapAdminSyntaxPosition += 1
        defaultValueItem.Index = lastIndex
        defaultValueItem.DisplayName = "password and group files path"
        defaultValueItem.Switch = "-f"
        ' Mirrors the policy on -y. A change to either switch name has to be made in this string
        ' and in the strings on -y as well.
        defaultValueItem.DependencyPolicies = "-y^14~0" '#14 = cxEmpty
        defaultValueItem.ExclusiveList = "-y-" '"-y" makes this exclusive of "-y"
        defaultValueItem.InputControlType = InputControlTypeEnum.TextBox
        ' Browses for a folder rather than a single file, unlike the save dialog used for the
        ' backup file name.
        defaultValueItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        defaultValueItem.IsRequired = True
        defaultValueItem.AutoQuote = True
        ' Uses the group 1 colour, while -y and -n share group 4, so the two alternatives are
        ' coloured apart.
        defaultValueItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        defaultValueItem.SyntaxPosition = mapAdminSyntaxPosition
        ReDim Preserve InitializeMapAdminAddDomainMapData.Item(lastIndex)
        InitializeMapAdminAddDomainMapData.Item(lastIndex) = defaultValueItem

        ' Count is one more than the last index, which gives 7 for the seven items stored here.
        ' Anything that walks Item should rely on this count.
        InitializeMapAdminAddDomainMapData.Count = lastIndex + 1

    End Function
End Module
