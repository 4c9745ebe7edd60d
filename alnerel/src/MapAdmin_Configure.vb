''' <summary>
''' Builds the leaf option list for the MapAdmin configure command. It starts with the computer,
''' user and password entries used by the add and backup builders, then adds a refresh interval (-r)
''' and a yes/no simple-mapping choice (-i). The last two entries name each other's switch in their
''' dependency policies and share background group 3. Entries start from InitializeMyCommandItem and
''' are appended with ReDim Preserve, so Index matches array position. The local position counter is
''' seeded from globalNextSyntaxPosition_ after this call bumps it by one.
''' </summary>
Module MapAdmin_Configure

    Function InitializeMapAdminConfigureData() As MyCommandItemCollection
        InitializeMapAdminConfigureData.ExtractDataOfSelectedItemOnly = False
        InitializeMapAdminConfigureData.IsEndOfBranch = True 'since this is it at the lowest subfeature level. There's no more selectable options beyond this node
        ' -1 matches no entry, since Index values start at 0.
        InitializeMapAdminConfigureData.CurrentlySelectedItemIndex = -1

        Dim defaultValueItem As New MyCommandItem
        ' The first increment makes this 0, and it becomes each entry's Index and array slot.
        Dim lastIndex As Integer = -1

        ' Only one step on the shared counter. With it at 5 beforehand, it becomes 6, and
        ' computer, user and password get 7, 8 and 9.
        globalNextSyntaxPosition_ += 1
        Dim mapAdminSyntaxPosition As Integer = globalNextSyntaxPosition_
        '_______________________________________________________________________________________________________
        defaultValueItem = InitializeMyCommandItem()
        lastIndex += 1
        mapAdminSyntaxPosition += 1
        defaultValueItem.Index = lastIndex
        defaultValueItem.DisplayName = "computer"
        ' These group numbers, 54 here and 52 and 53 below, repeat those on the same three entries
        ' in the add and backup builders.
        defaultValueItem.SharedValuesGroupIndex = 54
        defaultValueItem.InputControlType = InputControlTypeEnum.TextBox
        defaultValueItem.AutoQuote = True
        defaultValueItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        defaultValueItem.SyntaxPosition = mapAdminSyntaxPosition
        ReDim Preserve InitializeMapAdminConfigureData.Item(lastIndex)
        InitializeMapAdminConfigureData.Item(lastIndex) = defaultValueItem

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
        ReDim Preserve InitializeMapAdminConfigureData.Item(lastIndex)
        InitializeMapAdminConfigureData.Item(lastIndex) = defaultValueItem

        '_______________________________________________________________________________________________________
        defaultValueItem = InitializeMyCommandItem()
        lastIndex += 1
        mapAdminSyntaxPosition += 1
        defaultValueItem.Index = lastIndex
        defaultValueItem.DisplayName = "password"
        defaultValueItem.Switch = "-p"
        defaultValueItem.SharedValuesGroupIndex = 53
        defaultValueItem.InputControlType = InputControlTypeEnum.TextBox
        defaultValueItem.IsPassword = True
        defaultValueItem.AutoQuote = True
        defaultValueItem.PermanentBgColor = globalItemGroup_2_BackgroundColoR_
        defaultValueItem.SyntaxPosition = mapAdminSyntaxPosition
        ReDim Preserve InitializeMapAdminConfigureData.Item(lastIndex)
        InitializeMapAdminConfigureData.Item(lastIndex) = defaultValueItem

        ' Skips one position with no entry, so in the example the refresh interval gets 11, not
        ' 10.
        mapAdminSyntaxPosition += 1
        '_______________________________________________________________________________________________________
        defaultValueItem = InitializeMyCommandItem()
        lastIndex += 1
        mapAdminSyntaxPosition += 1
        defaultValueItem.Index = lastIndex
        defaultValueItem.DisplayName = "NIS database refresh interval"
        defaultValueItem.Switch = "-r"
        ' Names the -i switch of the next entry, and that entry's policy names -r with the same
        ' trailing code, so the two rules mirror each other.
        defaultValueItem.DependencyPolicies = "-i^14~0" '#14 = cxEmpty

        defaultValueItem.InputControlType = InputControlTypeEnum.TextBox
        defaultValueItem.IsRequired = True
        defaultValueItem.AutoQuote = True
        ' Group 3 is used only by this entry and the -i entry in this builder, which sets them
        ' apart from the credential entries in group 2.
        defaultValueItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        defaultValueItem.SyntaxPosition = mapAdminSyntaxPosition
        ReDim Preserve InitializeMapAdminConfigureData.Item(lastIndex)
        InitializeMapAdminConfigureData.Item(lastIndex) = defaultValueItem

        '_______________________________________________________________________________________________________
        defaultValueItem = InitializeMyCommandItem()
        lastIndex += 1
        mapAdminSyntaxPosition += 1
        defaultValueItem.Index = lastIndex
        defaultValueItem.DisplayName = "enable simple mapping "
        defaultValueItem.Switch = "-i"
        defaultValueItem.DependencyPolicies = "-r^14~0" '#14 = cxEmpty
        ' The choices come from the shared yesNoCombO_ list instead of being built with
        ' SetComboBoxData as in the make-link builder.
        defaultValueItem.ComboBoxItems = yesNoCombO_
        defaultValueItem.InputControlType = InputControlTypeEnum.ComboBox
        ' Both entries that follow the skipped position are marked required, while the three
        ' credential entries are not.
        defaultValueItem.IsRequired = True
        defaultValueItem.AutoQuote = True
        defaultValueItem.PermanentBgColor = globalItemGroup_3_BackgroundColoR_
        defaultValueItem.SyntaxPosition = mapAdminSyntaxPosition
        ReDim Preserve InitializeMapAdminConfigureData.Item(lastIndex)
        InitializeMapAdminConfigureData.Item(lastIndex) = defaultValueItem

        ' Five entries leave lastIndex at 4, so Count is 5.
        InitializeMapAdminConfigureData.Count = lastIndex + 1

    End Function
End Module
