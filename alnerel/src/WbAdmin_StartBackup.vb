''' <summary>
''' Builds the option list for a backup command by filling one MyCommandItemCollection with nine
''' switch items followed by a help item. Each item's Index equals its array slot, and its
''' SyntaxPosition comes from a local counter seeded from the shared globalNextSyntaxPosition_. That
''' global is advanced only once per call, before any item is built. Text-box items carry quoting,
''' concatenation and browse-dialog settings, while check-box items carry only their switch. Some
''' items name another item's switch in DependencyPolicies. The collection's flags and Count are set
''' here so callers get a complete branch with nothing selected.
''' </summary>
Module WbAdmin_StartBackup
    Public Function InitializeWbAdminStartBackupData() As MyCommandItemCollection

        ' Collection-level flags are set before any item is added: the branch is marked as final
        ' and no item is marked as selected.
        InitializeWbAdminStartBackupData.ExtractDataOfSelectedItemOnly = False
        InitializeWbAdminStartBackupData.IsEndOfBranch = True
        ' The value -1 means no selection, because valid indexes start at 0.
        InitializeWbAdminStartBackupData.CurrentlySelectedItemIndex = -1

        Dim aMyCommandItem As New MyCommandItem
        ' Starting at -1 lets the increment before each item give the first item index 0, so Index
        ' always matches the array slot it is stored in.
        Dim intIndex As Integer = -1
        Dim intSPs As Integer
        ' The global counter is bumped once, and the local copy then rises once per item. If the
        ' global was 5, it becomes 6 and the ten items get positions 7 through 16.
        globalNextSyntaxPosition_ += 1
        intSPs = globalNextSyntaxPosition_

        ' Non-help items start from the values InitializeMyCommandItem returns, and only the
        ' fields that differ are overridden below.
        aMyCommandItem = InitializeMyCommandItem()
        intIndex += 1
        intSPs += 1
        aMyCommandItem.Index = intIndex
        aMyCommandItem.DisplayName = "storage location containing backup  (volume /NetworkShare)"
        aMyCommandItem.Switch = "-backuptarget:"
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        aMyCommandItem.AutoQuote = True
        ' Text-box items set AutoQuote and ConcatenateTextValueToPrevText, so the typed value is
        ' paired with its switch, as in "-backuptarget:" followed by the entered path.
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = intSPs
        ' ReDim Preserve grows the array to intIndex + 1 slots and keeps the items already stored,
        ' so each item costs one reallocation.
        ReDim Preserve InitializeWbAdminStartBackupData.Item(intIndex)
        InitializeWbAdminStartBackupData.Item(intIndex) = aMyCommandItem


        aMyCommandItem = InitializeMyCommandItem()
        intIndex += 1
        intSPs += 1
        aMyCommandItem.Index = intIndex
        aMyCommandItem.DisplayName = "VolumesToInclude( drive letters, mount points, or GUID-based)"
        aMyCommandItem.Switch = "-include:"
        ' Each dependency string here begins with the exact Switch text of another item in this
        ' list. The "-include:" and "-allcritical" items refer to the target item, and the
        ' password and ACL items refer to the user item. If a switch changes, these strings must
        ' match it.
        aMyCommandItem.DependencyPolicies = "-backuptarget:^14~24"
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.Folder
        aMyCommandItem.AutoQuote = True
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = intSPs
        ReDim Preserve InitializeWbAdminStartBackupData.Item(intIndex)
        InitializeWbAdminStartBackupData.Item(intIndex) = aMyCommandItem

        aMyCommandItem = InitializeMyCommandItem()
        intIndex += 1
        intSPs += 1
        aMyCommandItem.Index = intIndex
        aMyCommandItem.DisplayName = "include allCritical system volumes"
        aMyCommandItem.Switch = "-allcritical"
        aMyCommandItem.DependencyPolicies = "-backuptarget:^14~24"
        ' Check-box items set no AutoQuote, browse dialog or concatenation, because they add only
        ' the bare switch.
        aMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = intSPs
        ReDim Preserve InitializeWbAdminStartBackupData.Item(intIndex)
        InitializeWbAdminStartBackupData.Item(intIndex) = aMyCommandItem

        aMyCommandItem = InitializeMyCommandItem()
        intIndex += 1
        intSPs += 1
        aMyCommandItem.Index = intIndex
        aMyCommandItem.DisplayName = "no error Verification after backup"
        aMyCommandItem.Switch = "-noverify"
        aMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = intSPs
        ReDim Preserve InitializeWbAdminStartBackupData.Item(intIndex)
        InitializeWbAdminStartBackupData.Item(intIndex) = aMyCommandItem

        aMyCommandItem = InitializeMyCommandItem()
        intIndex += 1
        intSPs += 1
        aMyCommandItem.Index = intIndex
        aMyCommandItem.DisplayName = "remote user"
        aMyCommandItem.Switch = "-user:"
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        ' This is the only item that uses the Users browse dialog; the target and include items
        ' browse for folders.
        aMyCommandItem.BrowseDialogType = BrowseDialogTypeStruct.Users
        aMyCommandItem.AutoQuote = True
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = intSPs
        ReDim Preserve InitializeWbAdminStartBackupData.Item(intIndex)
        InitializeWbAdminStartBackupData.Item(intIndex) = aMyCommandItem

        aMyCommandItem = InitializeMyCommandItem()
        intIndex += 1
        intSPs += 1
        aMyCommandItem.Index = intIndex
        aMyCommandItem.DisplayName = "remote password"
        aMyCommandItem.Switch = "-password:"
        aMyCommandItem.DependencyPolicies = "-user:^13~24"
        aMyCommandItem.InputControlType = InputControlTypeEnum.TextBox
        aMyCommandItem.AutoQuote = True
        ' IsPassword marks this value as a password, and it depends on "-user:" being present.
        aMyCommandItem.IsPassword = True
        aMyCommandItem.ConcatenateTextValueToPrevText = True
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = intSPs
        ReDim Preserve InitializeWbAdminStartBackupData.Item(intIndex)
        InitializeWbAdminStartBackupData.Item(intIndex) = aMyCommandItem

        aMyCommandItem = InitializeMyCommandItem()
        intIndex += 1
        intSPs += 1
        aMyCommandItem.Index = intIndex
        aMyCommandItem.DisplayName = "Apply ACL permissions for specified user to backup folder"
        aMyCommandItem.Switch = "-noinheritacl"
        aMyCommandItem.DependencyPolicies = "-user:^14~24"
        aMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = intSPs
        ReDim Preserve InitializeWbAdminStartBackupData.Item(intIndex)
        InitializeWbAdminStartBackupData.Item(intIndex) = aMyCommandItem

        aMyCommandItem = InitializeMyCommandItem()
        intIndex += 1
        intSPs += 1
        aMyCommandItem.Index = intIndex
        aMyCommandItem.DisplayName = "perform full backup using Volume Shadow Copy Service"
        aMyCommandItem.Switch = "-vssfull"
        aMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = intSPs
        ReDim Preserve InitializeWbAdminStartBackupData.Item(intIndex)
        InitializeWbAdminStartBackupData.Item(intIndex) = aMyCommandItem


        aMyCommandItem = InitializeMyCommandItem()
        intIndex += 1
        intSPs += 1
        aMyCommandItem.Index = intIndex
        aMyCommandItem.DisplayName = "run command without prompts"
        aMyCommandItem.Switch = "-quiet"
        aMyCommandItem.InputControlType = InputControlTypeEnum.CheckBox
        aMyCommandItem.PermanentBgColor = globalItemGroup_1_BackgroundColoR_
        aMyCommandItem.SyntaxPosition = intSPs
        ReDim Preserve InitializeWbAdminStartBackupData.Item(intIndex)
        InitializeWbAdminStartBackupData.Item(intIndex) = aMyCommandItem


        ' The help item is created with New rather than InitializeMyCommandItem, so only the
        ' fields set below differ from a freshly constructed MyCommandItem.
        Dim aMyHelpItemCommandItem As New MyCommandItem
        intIndex += 1
        intSPs += 1
        aMyHelpItemCommandItem.Index = intIndex
        aMyHelpItemCommandItem.DisplayName = "Help"
        aMyHelpItemCommandItem.Switch = "-?"
        ' The help item runs on double-click and has its own background color, which sets it apart
        ' from the group-1 items.
        aMyHelpItemCommandItem.ExecuteOnDBLClick = True
        aMyHelpItemCommandItem.PermanentBgColor = globalHelpItemBackgroundColoR_
        aMyHelpItemCommandItem.IsHelpItem = True
        aMyHelpItemCommandItem.SyntaxPosition = intSPs
        ReDim Preserve InitializeWbAdminStartBackupData.Item(intIndex)
        InitializeWbAdminStartBackupData.Item(intIndex) = aMyHelpItemCommandItem

        ' Count is one more than the last index, here 9 + 1 = 10, which matches the array length
        ' after the final ReDim.
        InitializeWbAdminStartBackupData.Count = intIndex + 1
    End Function
End Module
