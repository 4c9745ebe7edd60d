''' <summary>
''' Builds the leaf option list for the MapAdmin add command: the target computer, the credentials,
''' the Windows user or group to map, the matching Unix user or group, and a set-as-primary check
''' box. Each entry starts from InitializeMyCommandItem, is filled in, and is appended by growing
''' Item with ReDim Preserve, so Index matches array position. Syntax positions come from a local
''' counter seeded from globalNextSyntaxPosition_, which this call bumps only once. The order in
''' which builders run therefore changes the positions they hand out. The Windows user and Windows
''' group entries exclude each other, and each Unix entry's dependency policy names its Windows
''' counterpart's switch.
''' </summary>
Module MapAdmin_Add

    Function InitializeMapAdminAddData() As MyCommandItemCollection
        ' False here, whereas the MacFile menu level sets True.
        InitializeMapAdminAddData.ExtractDataOfSelectedItemOnly = False
        InitializeMapAdminAddData.IsEndOfBranch = True 'since this is it at the lowest subfeature level. There's no more selectable options beyond this node
        ' -1 matches no entry, since Index values start at 0.
        InitializeMapAdminAddData.CurrentlySelectedItemIndex = -1

        Dim defaultValueItem As New MyCommandItem
        ' The first increment makes this 0, and it becomes each entry's Index and array slot.
        Dim lastIndex As Integer = -1

        ' The shared counter moves by one per call, while the local copy below moves once per
        ' entry and is never written back. If the counter was 5, it becomes 6 and the computer
        ' entry gets 7.
        globalNextSyntaxPosition_ += 1
        Dim mapAdminSyntaxPosition As Integer = globalNextSyntaxPosition_
        '_______________________________________________________________________________________________________
        defaultValueItem = InitializeMyCommandItem()
        lastIndex += 1
        mapAdminSyntaxPosition += 1
        defaultValueItem.Index = lastIndex
        defaultValueItem.DisplayName = "computer"
        ' Computer uses 54, user 52 and password 53, and the backup and configure builders repeat
        ' these same numbers on the same three entries.
        defaultValueItem.SharedValuesGroupIndex = 54
        defaultValueItem.InputControlType = InputControlTypeEnum.TextBox
        defaultValueItem.AutoQuote = True
        defaultValueItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        defaultValueItem.SyntaxPosition = mapAdminSyntaxPosition
        ReDim Preserve InitializeMapAdminAddData.Item(lastIndex)
        InitializeMapAdminAddData.Item(lastIndex) = defaultValueItem

        '_______________________________________________________________________________________________________
        defaultValueItem = InitializeMyCommandItem()
        lastIndex += 1
        mapAdminSyntaxPosition += 1
        defaultValueItem.Index = lastIndex
        defaultValueItem.DisplayName = "user"
        defaultValueItem.Switch = "-u"
        defaultValueItem.SharedValuesGroupIndex = 52
        ' The user value can be picked from a user browse dialog as well as typed.
        defaultValueItem.BrowseDialogType = BrowseDialogTypeStruct.Users
        defaultValueItem.InputControlType = InputControlTypeEnum.TextBox
        defaultValueItem.AutoQuote = True
        defaultValueItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        defaultValueItem.SyntaxPosition = mapAdminSyntaxPosition
        ReDim Preserve InitializeMapAdminAddData.Item(lastIndex)
        InitializeMapAdminAddData.Item(lastIndex) = defaultValueItem

        '_______________________________________________________________________________________________________
        defaultValueItem = InitializeMyCommandItem()
        lastIndex += 1
        mapAdminSyntaxPosition += 1
        defaultValueItem.Index = lastIndex
        defaultValueItem.DisplayName = "password"
        defaultValueItem.Switch = "-p"
        defaultValueItem.SharedValuesGroupIndex = 53
        defaultValueItem.InputControlType = InputControlTypeEnum.TextBox
        ' The password field is flagged separately from its plain TextBox control type.
        defaultValueItem.IsPassword = True
        defaultValueItem.AutoQuote = True
        defaultValueItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        defaultValueItem.SyntaxPosition = mapAdminSyntaxPosition
        ReDim Preserve InitializeMapAdminAddData.Item(lastIndex)
        InitializeMapAdminAddData.Item(lastIndex) = defaultValueItem

        ' Advances with no entry attached. Continuing the example, password took 9, this step
        ' moves to 10, and Windows User takes 11, so 10 goes to no entry.
        mapAdminSyntaxPosition += 1
        '_______________________________________________________________________________________________________
        defaultValueItem = InitializeMyCommandItem()
        lastIndex += 1
        mapAdminSyntaxPosition += 1
        defaultValueItem.Index = lastIndex
        defaultValueItem.DisplayName = "Windows User"
        defaultValueItem.Switch = "-wu"
        ' The policy names the -wg switch of the Windows group entry, which in turn names -wu, so
        ' each of the pair refers to the other.
        defaultValueItem.DependencyPolicies = "-wg^14~0" '#14 = cxEmpty
        ' The Windows group entry carries the mirror list "-wu-", so the exclusion holds from both
        ' sides.
        defaultValueItem.ExclusiveList = "-wg-" '"-wg" makes this exclusive of "-wg"
        defaultValueItem.InputControlType = InputControlTypeEnum.TextBox
        defaultValueItem.IsRequired = True
        defaultValueItem.AutoQuote = True
        ' The Windows user and Unix user entries share group 4's colour, and the two group entries
        ' share group 5's, so each pair is drawn alike.
        defaultValueItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        defaultValueItem.SyntaxPosition = mapAdminSyntaxPosition
        ReDim Preserve InitializeMapAdminAddData.Item(lastIndex)
        InitializeMapAdminAddData.Item(lastIndex) = defaultValueItem
        '_______________________________________________________________________________________________________
        defaultValueItem = InitializeMyCommandItem()
        lastIndex += 1
        mapAdminSyntaxPosition += 1
        defaultValueItem.Index = lastIndex
        defaultValueItem.DisplayName = "unix User"
        defaultValueItem.Switch = "-uu"
        ' Ties the Unix user to the -wu switch of the Windows user entry. The Unix group entry
        ' does the same with -wg.
        defaultValueItem.DependencyPolicies = "-wu^13~24" '#13 = MustSupplyValue*(bitmask), #24 = MustSupplySwitch*(bitmask)
        defaultValueItem.InputControlType = InputControlTypeEnum.TextBox
        defaultValueItem.IsRequired = True
        defaultValueItem.AutoQuote = True
        defaultValueItem.PermanentBgColor = globalItemGroup_4_BackgroundColoR_
        defaultValueItem.SyntaxPosition = mapAdminSyntaxPosition
        ReDim Preserve InitializeMapAdminAddData.Item(lastIndex)
        InitializeMapAdminAddData.Item(lastIndex) = defaultValueItem

        '_______________________________________________________________________________________________________
        defaultValueItem = InitializeMyCommandItem()
        lastIndex += 1
        ' In the running example this entry gets position 13, after Windows User at 11 and Unix
        ' User at 12.
        mapAdminSyntaxPosition += 1
        defaultValueItem.Index = lastIndex
        defaultValueItem.DisplayName = "Windows group"
        defaultValueItem.Switch = "-wg"
        ' Mirrors the Windows user entry's policy, with the switch name swapped to -wu.
        defaultValueItem.DependencyPolicies = "-wu^14~0" '#14 = cxEmpty
        defaultValueItem.ExclusiveList = "-wu-" '"-wu" makes this exclusive of "-wu"
        defaultValueItem.InputControlType = InputControlTypeEnum.TextBox
        defaultValueItem.IsRequired = True
        defaultValueItem.AutoQuote = True
        defaultValueItem.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
        defaultValueItem.SyntaxPosition = mapAdminSyntaxPosition
        ReDim Preserve InitializeMapAdminAddData.Item(lastIndex)
        InitializeMapAdminAddData.Item(lastIndex) = defaultValueItem


        '_______________________________________________________________________________________________________
        defaultValueItem = InitializeMyCommandItem()
        lastIndex += 1
        mapAdminSyntaxPosition += 1
        defaultValueItem.Index = lastIndex
        defaultValueItem.DisplayName = "unix group"
        defaultValueItem.Switch = "-ug"
        ' The code here is the same as in the Unix user's policy, and only the referenced switch
        ' differs.
        defaultValueItem.DependencyPolicies = "-wg^13~24" '#13 = MustSupplyValue*(bitmask), #24 = MustSupplySwitch*(bitmask)
        defaultValueItem.InputControlType = InputControlTypeEnum.TextBox
        defaultValueItem.IsRequired = True
        defaultValueItem.AutoQuote = True
        defaultValueItem.PermanentBgColor = globalItemGroup_5_BackgroundColoR_
        defaultValueItem.SyntaxPosition = mapAdminSyntaxPosition
        ReDim Preserve InitializeMapAdminAddData.Item(lastIndex)
        InitializeMapAdminAddData.Item(lastIndex) = defaultValueItem

        '_______________________________________________________________________________________________________
        defaultValueItem = InitializeMyCommandItem()
        lastIndex += 1
        mapAdminSyntaxPosition += 1
        defaultValueItem.Index = lastIndex
        defaultValueItem.DisplayName = "set as primary"
        defaultValueItem.Switch = "-setprimary"
        ' A check box contributes its switch alone, with no typed value.
        defaultValueItem.InputControlType = InputControlTypeEnum.CheckBox
        defaultValueItem.AutoQuote = True
        defaultValueItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        ' In the running example this last entry takes position 15.
        defaultValueItem.SyntaxPosition = mapAdminSyntaxPosition
        ReDim Preserve InitializeMapAdminAddData.Item(lastIndex)
        InitializeMapAdminAddData.Item(lastIndex) = defaultValueItem

        ' Eight entries leave lastIndex at 7, so Count is 8.
        InitializeMapAdminAddData.Count = lastIndex + 1

    End Function
End Module
